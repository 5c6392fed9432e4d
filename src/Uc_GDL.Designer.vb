<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Uc_GDL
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
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.chkLKA_sonstiges_stunden = New System.Windows.Forms.CheckBox
        Me.chkLKA_sonstiges_monat = New System.Windows.Forms.CheckBox
        Me.chkLKA_sonstiges_jahr = New System.Windows.Forms.CheckBox
        Me.chkLKA_Absaug_stunden = New System.Windows.Forms.CheckBox
        Me.chkLKA_Klima_stunden = New System.Windows.Forms.CheckBox
        Me.chkLKA_Abluft_stunden = New System.Windows.Forms.CheckBox
        Me.chkLKA_Luftkühl_stunden = New System.Windows.Forms.CheckBox
        Me.chkLKA_Lufterwärm_stunde = New System.Windows.Forms.CheckBox
        Me.chkLKA_Lüftungsanlag_stunden = New System.Windows.Forms.CheckBox
        Me.chkLKA_Absaug_monat = New System.Windows.Forms.CheckBox
        Me.chkLKA_Klima_monat = New System.Windows.Forms.CheckBox
        Me.chkLKA_Abluft_monat = New System.Windows.Forms.CheckBox
        Me.chkLKA_Luftkühl_monat = New System.Windows.Forms.CheckBox
        Me.chkLKA_Lufterwärm_monat = New System.Windows.Forms.CheckBox
        Me.chkLKA_Lüftungsanlag_monat = New System.Windows.Forms.CheckBox
        Me.chkLKA_Absaug_jahr = New System.Windows.Forms.CheckBox
        Me.chkLKA_Klima_jahr = New System.Windows.Forms.CheckBox
        Me.chkLKA_Abluft_jahr = New System.Windows.Forms.CheckBox
        Me.chkLKA_Luftkühl_jahr = New System.Windows.Forms.CheckBox
        Me.chkLKA_Lufterwärm_jahr = New System.Windows.Forms.CheckBox
        Me.chkLKA_Lüftungsanlag_jahr = New System.Windows.Forms.CheckBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.chkLKA_Absaug = New System.Windows.Forms.CheckBox
        Me.chkLKA_Klima = New System.Windows.Forms.CheckBox
        Me.chkLKA_Abluft = New System.Windows.Forms.CheckBox
        Me.chkLKA_Luftkühl = New System.Windows.Forms.CheckBox
        Me.chkLKA_Lufterwärm = New System.Windows.Forms.CheckBox
        Me.chkLKA_Lüftungsanlag = New System.Windows.Forms.CheckBox
        Me.txtLKA_sonstiges = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtLW_sonstiges_Anzahl = New System.Windows.Forms.TextBox
        Me.txtLW_sonstiges_Hleistung = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtLW_LHZuluft_Anzahl = New System.Windows.Forms.TextBox
        Me.txtLW_LHZuluft_Hleistung = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtLW_LHUmluft_Anzahl = New System.Windows.Forms.TextBox
        Me.txtLW_LHUmluft_Hleistung = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtLW_ZuLuftew_Anzahl = New System.Windows.Forms.TextBox
        Me.txtLW_ZuLuftew_Hleistung = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtLW_sonstiges = New System.Windows.Forms.TextBox
        Me.txtLW_elektrisch = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtLW_GasLufterwärmer = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtLW_ZHeizung = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtAbsaug_elGesLeistung = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtAbsaug_Anzahl = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.txtCodenr = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtJahr = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtBlattnr = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtEBBAbkuerzung = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtAnschrift3 = New System.Windows.Forms.TextBox
        Me.txtAnschrift2 = New System.Windows.Forms.TextBox
        Me.txtAnschrift1 = New System.Windows.Forms.TextBox
        Me.txtAnmerkung = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        CType(Me.m_errPro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(38, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(178, 24)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "GEBÄUDEDATEN"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(75, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 39)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "GD-L"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label45)
        Me.Panel1.Controls.Add(Me.chkLKA_sonstiges_stunden)
        Me.Panel1.Controls.Add(Me.chkLKA_sonstiges_monat)
        Me.Panel1.Controls.Add(Me.chkLKA_sonstiges_jahr)
        Me.Panel1.Controls.Add(Me.chkLKA_Absaug_stunden)
        Me.Panel1.Controls.Add(Me.chkLKA_Klima_stunden)
        Me.Panel1.Controls.Add(Me.chkLKA_Abluft_stunden)
        Me.Panel1.Controls.Add(Me.chkLKA_Luftkühl_stunden)
        Me.Panel1.Controls.Add(Me.chkLKA_Lufterwärm_stunde)
        Me.Panel1.Controls.Add(Me.chkLKA_Lüftungsanlag_stunden)
        Me.Panel1.Controls.Add(Me.chkLKA_Absaug_monat)
        Me.Panel1.Controls.Add(Me.chkLKA_Klima_monat)
        Me.Panel1.Controls.Add(Me.chkLKA_Abluft_monat)
        Me.Panel1.Controls.Add(Me.chkLKA_Luftkühl_monat)
        Me.Panel1.Controls.Add(Me.chkLKA_Lufterwärm_monat)
        Me.Panel1.Controls.Add(Me.chkLKA_Lüftungsanlag_monat)
        Me.Panel1.Controls.Add(Me.chkLKA_Absaug_jahr)
        Me.Panel1.Controls.Add(Me.chkLKA_Klima_jahr)
        Me.Panel1.Controls.Add(Me.chkLKA_Abluft_jahr)
        Me.Panel1.Controls.Add(Me.chkLKA_Luftkühl_jahr)
        Me.Panel1.Controls.Add(Me.chkLKA_Lufterwärm_jahr)
        Me.Panel1.Controls.Add(Me.chkLKA_Lüftungsanlag_jahr)
        Me.Panel1.Controls.Add(Me.Label43)
        Me.Panel1.Controls.Add(Me.Label42)
        Me.Panel1.Controls.Add(Me.Label41)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.chkLKA_Absaug)
        Me.Panel1.Controls.Add(Me.chkLKA_Klima)
        Me.Panel1.Controls.Add(Me.chkLKA_Abluft)
        Me.Panel1.Controls.Add(Me.chkLKA_Luftkühl)
        Me.Panel1.Controls.Add(Me.chkLKA_Lufterwärm)
        Me.Panel1.Controls.Add(Me.chkLKA_Lüftungsanlag)
        Me.Panel1.Controls.Add(Me.txtLKA_sonstiges)
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Location = New System.Drawing.Point(3, 182)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Panel1.Size = New System.Drawing.Size(550, 343)
        Me.Panel1.TabIndex = 47
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(335, 16)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = "a) Lüftungen, Klimaanlagen, Absaugen:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(28, 199)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(59, 13)
        Me.Label45.TabIndex = 40
        Me.Label45.Text = "gewinnung"
        '
        'chkLKA_sonstiges_stunden
        '
        Me.chkLKA_sonstiges_stunden.AutoSize = True
        Me.chkLKA_sonstiges_stunden.Location = New System.Drawing.Point(400, 281)
        Me.chkLKA_sonstiges_stunden.Name = "chkLKA_sonstiges_stunden"
        Me.chkLKA_sonstiges_stunden.Size = New System.Drawing.Size(15, 14)
        Me.chkLKA_sonstiges_stunden.TabIndex = 39
        Me.chkLKA_sonstiges_stunden.UseVisualStyleBackColor = True
        '
        'chkLKA_sonstiges_monat
        '
        Me.chkLKA_sonstiges_monat.AutoSize = True
        Me.chkLKA_sonstiges_monat.Location = New System.Drawing.Point(321, 282)
        Me.chkLKA_sonstiges_monat.Name = "chkLKA_sonstiges_monat"
        Me.chkLKA_sonstiges_monat.Size = New System.Drawing.Size(15, 14)
        Me.chkLKA_sonstiges_monat.TabIndex = 38
        Me.chkLKA_sonstiges_monat.UseVisualStyleBackColor = True
        '
        'chkLKA_sonstiges_jahr
        '
        Me.chkLKA_sonstiges_jahr.AutoSize = True
        Me.chkLKA_sonstiges_jahr.Location = New System.Drawing.Point(258, 281)
        Me.chkLKA_sonstiges_jahr.Name = "chkLKA_sonstiges_jahr"
        Me.chkLKA_sonstiges_jahr.Size = New System.Drawing.Size(15, 14)
        Me.chkLKA_sonstiges_jahr.TabIndex = 37
        Me.chkLKA_sonstiges_jahr.UseVisualStyleBackColor = True
        '
        'chkLKA_Absaug_stunden
        '
        Me.chkLKA_Absaug_stunden.AutoSize = True
        Me.chkLKA_Absaug_stunden.Location = New System.Drawing.Point(400, 253)
        Me.chkLKA_Absaug_stunden.Name = "chkLKA_Absaug_stunden"
        Me.chkLKA_Absaug_stunden.Size = New System.Drawing.Size(15, 14)
        Me.chkLKA_Absaug_stunden.TabIndex = 35
        Me.chkLKA_Absaug_stunden.UseVisualStyleBackColor = True
        '
        'chkLKA_Klima_stunden
        '
        Me.chkLKA_Klima_stunden.AutoSize = True
        Me.chkLKA_Klima_stunden.Location = New System.Drawing.Point(400, 226)
        Me.chkLKA_Klima_stunden.Name = "chkLKA_Klima_stunden"
        Me.chkLKA_Klima_stunden.Size = New System.Drawing.Size(15, 14)
        Me.chkLKA_Klima_stunden.TabIndex = 27
        Me.chkLKA_Klima_stunden.UseVisualStyleBackColor = True
        '
        'chkLKA_Abluft_stunden
        '
        Me.chkLKA_Abluft_stunden.AutoSize = True
        Me.chkLKA_Abluft_stunden.Location = New System.Drawing.Point(400, 198)
        Me.chkLKA_Abluft_stunden.Name = "chkLKA_Abluft_stunden"
        Me.chkLKA_Abluft_stunden.Size = New System.Drawing.Size(15, 14)
        Me.chkLKA_Abluft_stunden.TabIndex = 23
        Me.chkLKA_Abluft_stunden.UseVisualStyleBackColor = True
        '
        'chkLKA_Luftkühl_stunden
        '
        Me.chkLKA_Luftkühl_stunden.AutoSize = True
        Me.chkLKA_Luftkühl_stunden.Location = New System.Drawing.Point(400, 160)
        Me.chkLKA_Luftkühl_stunden.Name = "chkLKA_Luftkühl_stunden"
        Me.chkLKA_Luftkühl_stunden.Size = New System.Drawing.Size(15, 14)
        Me.chkLKA_Luftkühl_stunden.TabIndex = 19
        Me.chkLKA_Luftkühl_stunden.UseVisualStyleBackColor = True
        '
        'chkLKA_Lufterwärm_stunde
        '
        Me.chkLKA_Lufterwärm_stunde.AutoSize = True
        Me.chkLKA_Lufterwärm_stunde.Location = New System.Drawing.Point(400, 135)
        Me.chkLKA_Lufterwärm_stunde.Name = "chkLKA_Lufterwärm_stunde"
        Me.chkLKA_Lufterwärm_stunde.Size = New System.Drawing.Size(15, 14)
        Me.chkLKA_Lufterwärm_stunde.TabIndex = 15
        Me.chkLKA_Lufterwärm_stunde.UseVisualStyleBackColor = True
        '
        'chkLKA_Lüftungsanlag_stunden
        '
        Me.chkLKA_Lüftungsanlag_stunden.AutoSize = True
        Me.chkLKA_Lüftungsanlag_stunden.Location = New System.Drawing.Point(400, 112)
        Me.chkLKA_Lüftungsanlag_stunden.Name = "chkLKA_Lüftungsanlag_stunden"
        Me.chkLKA_Lüftungsanlag_stunden.Size = New System.Drawing.Size(15, 14)
        Me.chkLKA_Lüftungsanlag_stunden.TabIndex = 11
        Me.chkLKA_Lüftungsanlag_stunden.UseVisualStyleBackColor = True
        '
        'chkLKA_Absaug_monat
        '
        Me.chkLKA_Absaug_monat.AutoSize = True
        Me.chkLKA_Absaug_monat.Location = New System.Drawing.Point(321, 253)
        Me.chkLKA_Absaug_monat.Name = "chkLKA_Absaug_monat"
        Me.chkLKA_Absaug_monat.Size = New System.Drawing.Size(15, 14)
        Me.chkLKA_Absaug_monat.TabIndex = 34
        Me.chkLKA_Absaug_monat.UseVisualStyleBackColor = True
        '
        'chkLKA_Klima_monat
        '
        Me.chkLKA_Klima_monat.AutoSize = True
        Me.chkLKA_Klima_monat.Location = New System.Drawing.Point(321, 226)
        Me.chkLKA_Klima_monat.Name = "chkLKA_Klima_monat"
        Me.chkLKA_Klima_monat.Size = New System.Drawing.Size(15, 14)
        Me.chkLKA_Klima_monat.TabIndex = 26
        Me.chkLKA_Klima_monat.UseVisualStyleBackColor = True
        '
        'chkLKA_Abluft_monat
        '
        Me.chkLKA_Abluft_monat.AutoSize = True
        Me.chkLKA_Abluft_monat.Location = New System.Drawing.Point(321, 198)
        Me.chkLKA_Abluft_monat.Name = "chkLKA_Abluft_monat"
        Me.chkLKA_Abluft_monat.Size = New System.Drawing.Size(15, 14)
        Me.chkLKA_Abluft_monat.TabIndex = 22
        Me.chkLKA_Abluft_monat.UseVisualStyleBackColor = True
        '
        'chkLKA_Luftkühl_monat
        '
        Me.chkLKA_Luftkühl_monat.AutoSize = True
        Me.chkLKA_Luftkühl_monat.Location = New System.Drawing.Point(321, 160)
        Me.chkLKA_Luftkühl_monat.Name = "chkLKA_Luftkühl_monat"
        Me.chkLKA_Luftkühl_monat.Size = New System.Drawing.Size(15, 14)
        Me.chkLKA_Luftkühl_monat.TabIndex = 18
        Me.chkLKA_Luftkühl_monat.UseVisualStyleBackColor = True
        '
        'chkLKA_Lufterwärm_monat
        '
        Me.chkLKA_Lufterwärm_monat.AutoSize = True
        Me.chkLKA_Lufterwärm_monat.Location = New System.Drawing.Point(321, 135)
        Me.chkLKA_Lufterwärm_monat.Name = "chkLKA_Lufterwärm_monat"
        Me.chkLKA_Lufterwärm_monat.Size = New System.Drawing.Size(15, 14)
        Me.chkLKA_Lufterwärm_monat.TabIndex = 14
        Me.chkLKA_Lufterwärm_monat.UseVisualStyleBackColor = True
        '
        'chkLKA_Lüftungsanlag_monat
        '
        Me.chkLKA_Lüftungsanlag_monat.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.chkLKA_Lüftungsanlag_monat.AutoSize = True
        Me.chkLKA_Lüftungsanlag_monat.Location = New System.Drawing.Point(321, 112)
        Me.chkLKA_Lüftungsanlag_monat.Name = "chkLKA_Lüftungsanlag_monat"
        Me.chkLKA_Lüftungsanlag_monat.Size = New System.Drawing.Size(15, 14)
        Me.chkLKA_Lüftungsanlag_monat.TabIndex = 10
        Me.chkLKA_Lüftungsanlag_monat.UseVisualStyleBackColor = True
        '
        'chkLKA_Absaug_jahr
        '
        Me.chkLKA_Absaug_jahr.AutoSize = True
        Me.chkLKA_Absaug_jahr.Location = New System.Drawing.Point(258, 253)
        Me.chkLKA_Absaug_jahr.Name = "chkLKA_Absaug_jahr"
        Me.chkLKA_Absaug_jahr.Size = New System.Drawing.Size(15, 14)
        Me.chkLKA_Absaug_jahr.TabIndex = 33
        Me.chkLKA_Absaug_jahr.UseVisualStyleBackColor = True
        '
        'chkLKA_Klima_jahr
        '
        Me.chkLKA_Klima_jahr.AutoSize = True
        Me.chkLKA_Klima_jahr.Location = New System.Drawing.Point(258, 226)
        Me.chkLKA_Klima_jahr.Name = "chkLKA_Klima_jahr"
        Me.chkLKA_Klima_jahr.Size = New System.Drawing.Size(15, 14)
        Me.chkLKA_Klima_jahr.TabIndex = 25
        Me.chkLKA_Klima_jahr.UseVisualStyleBackColor = True
        '
        'chkLKA_Abluft_jahr
        '
        Me.chkLKA_Abluft_jahr.AutoSize = True
        Me.chkLKA_Abluft_jahr.Location = New System.Drawing.Point(258, 198)
        Me.chkLKA_Abluft_jahr.Name = "chkLKA_Abluft_jahr"
        Me.chkLKA_Abluft_jahr.Size = New System.Drawing.Size(15, 14)
        Me.chkLKA_Abluft_jahr.TabIndex = 21
        Me.chkLKA_Abluft_jahr.UseVisualStyleBackColor = True
        '
        'chkLKA_Luftkühl_jahr
        '
        Me.chkLKA_Luftkühl_jahr.AutoSize = True
        Me.chkLKA_Luftkühl_jahr.Location = New System.Drawing.Point(258, 160)
        Me.chkLKA_Luftkühl_jahr.Name = "chkLKA_Luftkühl_jahr"
        Me.chkLKA_Luftkühl_jahr.Size = New System.Drawing.Size(15, 14)
        Me.chkLKA_Luftkühl_jahr.TabIndex = 17
        Me.chkLKA_Luftkühl_jahr.UseVisualStyleBackColor = True
        '
        'chkLKA_Lufterwärm_jahr
        '
        Me.chkLKA_Lufterwärm_jahr.AutoSize = True
        Me.chkLKA_Lufterwärm_jahr.Location = New System.Drawing.Point(258, 135)
        Me.chkLKA_Lufterwärm_jahr.Name = "chkLKA_Lufterwärm_jahr"
        Me.chkLKA_Lufterwärm_jahr.Size = New System.Drawing.Size(15, 14)
        Me.chkLKA_Lufterwärm_jahr.TabIndex = 13
        Me.chkLKA_Lufterwärm_jahr.UseVisualStyleBackColor = True
        '
        'chkLKA_Lüftungsanlag_jahr
        '
        Me.chkLKA_Lüftungsanlag_jahr.AutoSize = True
        Me.chkLKA_Lüftungsanlag_jahr.Location = New System.Drawing.Point(258, 112)
        Me.chkLKA_Lüftungsanlag_jahr.Name = "chkLKA_Lüftungsanlag_jahr"
        Me.chkLKA_Lüftungsanlag_jahr.Size = New System.Drawing.Size(15, 14)
        Me.chkLKA_Lüftungsanlag_jahr.TabIndex = 9
        Me.chkLKA_Lüftungsanlag_jahr.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(369, 75)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(72, 13)
        Me.Label43.TabIndex = 35
        Me.Label43.Text = "stundenweise"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(295, 75)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(68, 13)
        Me.Label42.TabIndex = 34
        Me.Label42.Text = "monatsweise"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(234, 75)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(55, 13)
        Me.Label41.TabIndex = 33
        Me.Label41.Text = "ganzjährig"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(28, 112)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(58, 13)
        Me.Label24.TabIndex = 32
        Me.Label24.Text = "vorhanden"
        '
        'chkLKA_Absaug
        '
        Me.chkLKA_Absaug.AutoSize = True
        Me.chkLKA_Absaug.Location = New System.Drawing.Point(138, 253)
        Me.chkLKA_Absaug.Name = "chkLKA_Absaug"
        Me.chkLKA_Absaug.Size = New System.Drawing.Size(15, 14)
        Me.chkLKA_Absaug.TabIndex = 32
        Me.chkLKA_Absaug.UseVisualStyleBackColor = True
        '
        'chkLKA_Klima
        '
        Me.chkLKA_Klima.AutoSize = True
        Me.chkLKA_Klima.Location = New System.Drawing.Point(138, 226)
        Me.chkLKA_Klima.Name = "chkLKA_Klima"
        Me.chkLKA_Klima.Size = New System.Drawing.Size(15, 14)
        Me.chkLKA_Klima.TabIndex = 24
        Me.chkLKA_Klima.UseVisualStyleBackColor = True
        '
        'chkLKA_Abluft
        '
        Me.chkLKA_Abluft.AutoSize = True
        Me.chkLKA_Abluft.Location = New System.Drawing.Point(138, 198)
        Me.chkLKA_Abluft.Name = "chkLKA_Abluft"
        Me.chkLKA_Abluft.Size = New System.Drawing.Size(15, 14)
        Me.chkLKA_Abluft.TabIndex = 20
        Me.chkLKA_Abluft.UseVisualStyleBackColor = True
        '
        'chkLKA_Luftkühl
        '
        Me.chkLKA_Luftkühl.AutoSize = True
        Me.chkLKA_Luftkühl.Location = New System.Drawing.Point(138, 160)
        Me.chkLKA_Luftkühl.Name = "chkLKA_Luftkühl"
        Me.chkLKA_Luftkühl.Size = New System.Drawing.Size(15, 14)
        Me.chkLKA_Luftkühl.TabIndex = 16
        Me.chkLKA_Luftkühl.UseVisualStyleBackColor = True
        '
        'chkLKA_Lufterwärm
        '
        Me.chkLKA_Lufterwärm.AutoSize = True
        Me.chkLKA_Lufterwärm.Location = New System.Drawing.Point(138, 135)
        Me.chkLKA_Lufterwärm.Name = "chkLKA_Lufterwärm"
        Me.chkLKA_Lufterwärm.Size = New System.Drawing.Size(15, 14)
        Me.chkLKA_Lufterwärm.TabIndex = 12
        Me.chkLKA_Lufterwärm.UseVisualStyleBackColor = True
        '
        'chkLKA_Lüftungsanlag
        '
        Me.chkLKA_Lüftungsanlag.AutoSize = True
        Me.chkLKA_Lüftungsanlag.Location = New System.Drawing.Point(138, 112)
        Me.chkLKA_Lüftungsanlag.Name = "chkLKA_Lüftungsanlag"
        Me.chkLKA_Lüftungsanlag.Size = New System.Drawing.Size(15, 14)
        Me.chkLKA_Lüftungsanlag.TabIndex = 8
        Me.chkLKA_Lüftungsanlag.UseVisualStyleBackColor = True
        '
        'txtLKA_sonstiges
        '
        Me.txtLKA_sonstiges.Location = New System.Drawing.Point(88, 279)
        Me.txtLKA_sonstiges.Name = "txtLKA_sonstiges"
        Me.txtLKA_sonstiges.Size = New System.Drawing.Size(141, 20)
        Me.txtLKA_sonstiges.TabIndex = 36
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(28, 281)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(54, 13)
        Me.Label28.TabIndex = 23
        Me.Label28.Text = "-sonstiges"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(28, 253)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(64, 13)
        Me.Label27.TabIndex = 22
        Me.Label27.Text = "-Absaugung"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(28, 226)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(67, 13)
        Me.Label26.TabIndex = 21
        Me.Label26.Text = "-Klimaanlage"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(28, 186)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(89, 13)
        Me.Label25.TabIndex = 20
        Me.Label25.Text = "Abluftwärmerück-"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(28, 160)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(79, 13)
        Me.Label23.TabIndex = 18
        Me.Label23.Text = "mit Luftkühlung"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(28, 135)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(93, 13)
        Me.Label22.TabIndex = 17
        Me.Label22.Text = "mit Lufterwärmung"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(279, 46)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(106, 16)
        Me.Label21.TabIndex = 4
        Me.Label21.Text = "Betriebsdauer"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(28, 88)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(103, 16)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "-Lüftungsanlage"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label47)
        Me.Panel2.Controls.Add(Me.Label46)
        Me.Panel2.Controls.Add(Me.Label40)
        Me.Panel2.Controls.Add(Me.Label39)
        Me.Panel2.Controls.Add(Me.Label38)
        Me.Panel2.Controls.Add(Me.Label37)
        Me.Panel2.Controls.Add(Me.Label36)
        Me.Panel2.Controls.Add(Me.txtLW_sonstiges_Anzahl)
        Me.Panel2.Controls.Add(Me.txtLW_sonstiges_Hleistung)
        Me.Panel2.Controls.Add(Me.Label35)
        Me.Panel2.Controls.Add(Me.txtLW_LHZuluft_Anzahl)
        Me.Panel2.Controls.Add(Me.txtLW_LHZuluft_Hleistung)
        Me.Panel2.Controls.Add(Me.Label34)
        Me.Panel2.Controls.Add(Me.txtLW_LHUmluft_Anzahl)
        Me.Panel2.Controls.Add(Me.txtLW_LHUmluft_Hleistung)
        Me.Panel2.Controls.Add(Me.Label33)
        Me.Panel2.Controls.Add(Me.txtLW_ZuLuftew_Anzahl)
        Me.Panel2.Controls.Add(Me.txtLW_ZuLuftew_Hleistung)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.txtLW_sonstiges)
        Me.Panel2.Controls.Add(Me.txtLW_elektrisch)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.txtLW_GasLufterwärmer)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.txtLW_ZHeizung)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Location = New System.Drawing.Point(3, 522)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(550, 361)
        Me.Panel2.TabIndex = 48
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(346, 192)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(57, 13)
        Me.Label47.TabIndex = 53
        Me.Label47.Text = "Anzahl der"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(171, 192)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(71, 13)
        Me.Label46.TabIndex = 52
        Me.Label46.Text = " Lufterwärmer"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(41, 323)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(54, 13)
        Me.Label40.TabIndex = 30
        Me.Label40.Text = "-sonstiges"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(84, 297)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(34, 13)
        Me.Label39.TabIndex = 29
        Me.Label39.Text = "Zuluft"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(84, 271)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(37, 13)
        Me.Label38.TabIndex = 28
        Me.Label38.Text = "Umluft"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(41, 245)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(62, 13)
        Me.Label37.TabIndex = 27
        Me.Label37.Text = "-Lufterhitzer"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(469, 323)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(24, 13)
        Me.Label36.TabIndex = 26
        Me.Label36.Text = "kW"
        '
        'txtLW_sonstiges_Anzahl
        '
        Me.txtLW_sonstiges_Anzahl.Location = New System.Drawing.Point(145, 320)
        Me.txtLW_sonstiges_Anzahl.Name = "txtLW_sonstiges_Anzahl"
        Me.txtLW_sonstiges_Anzahl.Size = New System.Drawing.Size(141, 20)
        Me.txtLW_sonstiges_Anzahl.TabIndex = 50
        '
        'txtLW_sonstiges_Hleistung
        '
        Me.txtLW_sonstiges_Hleistung.Location = New System.Drawing.Point(300, 320)
        Me.txtLW_sonstiges_Hleistung.Name = "txtLW_sonstiges_Hleistung"
        Me.txtLW_sonstiges_Hleistung.Size = New System.Drawing.Size(163, 20)
        Me.txtLW_sonstiges_Hleistung.TabIndex = 51
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(469, 297)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(24, 13)
        Me.Label35.TabIndex = 23
        Me.Label35.Text = "kW"
        '
        'txtLW_LHZuluft_Anzahl
        '
        Me.txtLW_LHZuluft_Anzahl.Location = New System.Drawing.Point(145, 294)
        Me.txtLW_LHZuluft_Anzahl.Name = "txtLW_LHZuluft_Anzahl"
        Me.txtLW_LHZuluft_Anzahl.Size = New System.Drawing.Size(141, 20)
        Me.txtLW_LHZuluft_Anzahl.TabIndex = 48
        '
        'txtLW_LHZuluft_Hleistung
        '
        Me.txtLW_LHZuluft_Hleistung.Location = New System.Drawing.Point(300, 294)
        Me.txtLW_LHZuluft_Hleistung.Name = "txtLW_LHZuluft_Hleistung"
        Me.txtLW_LHZuluft_Hleistung.Size = New System.Drawing.Size(163, 20)
        Me.txtLW_LHZuluft_Hleistung.TabIndex = 49
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(469, 271)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(24, 13)
        Me.Label34.TabIndex = 20
        Me.Label34.Text = "kW"
        '
        'txtLW_LHUmluft_Anzahl
        '
        Me.txtLW_LHUmluft_Anzahl.Location = New System.Drawing.Point(145, 268)
        Me.txtLW_LHUmluft_Anzahl.Name = "txtLW_LHUmluft_Anzahl"
        Me.txtLW_LHUmluft_Anzahl.Size = New System.Drawing.Size(141, 20)
        Me.txtLW_LHUmluft_Anzahl.TabIndex = 46
        '
        'txtLW_LHUmluft_Hleistung
        '
        Me.txtLW_LHUmluft_Hleistung.Location = New System.Drawing.Point(300, 268)
        Me.txtLW_LHUmluft_Hleistung.Name = "txtLW_LHUmluft_Hleistung"
        Me.txtLW_LHUmluft_Hleistung.Size = New System.Drawing.Size(163, 20)
        Me.txtLW_LHUmluft_Hleistung.TabIndex = 47
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(469, 219)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(24, 13)
        Me.Label33.TabIndex = 17
        Me.Label33.Text = "kW"
        '
        'txtLW_ZuLuftew_Anzahl
        '
        Me.txtLW_ZuLuftew_Anzahl.Location = New System.Drawing.Point(145, 216)
        Me.txtLW_ZuLuftew_Anzahl.Name = "txtLW_ZuLuftew_Anzahl"
        Me.txtLW_ZuLuftew_Anzahl.Size = New System.Drawing.Size(141, 20)
        Me.txtLW_ZuLuftew_Anzahl.TabIndex = 44
        '
        'txtLW_ZuLuftew_Hleistung
        '
        Me.txtLW_ZuLuftew_Hleistung.Location = New System.Drawing.Point(300, 216)
        Me.txtLW_ZuLuftew_Hleistung.Name = "txtLW_ZuLuftew_Hleistung"
        Me.txtLW_ZuLuftew_Hleistung.Size = New System.Drawing.Size(163, 20)
        Me.txtLW_ZuLuftew_Hleistung.TabIndex = 45
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(41, 219)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(80, 13)
        Me.Label32.TabIndex = 14
        Me.Label32.Text = "-Zulufterwärmer"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(25, 197)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(96, 13)
        Me.Label31.TabIndex = 13
        Me.Label31.Text = "Lüftungsanlage mit"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(333, 179)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(82, 13)
        Me.Label30.TabIndex = 12
        Me.Label30.Text = "Heizleistung pro"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(178, 179)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(57, 13)
        Me.Label29.TabIndex = 11
        Me.Label29.Text = "Anzahl der"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtLW_sonstiges
        '
        Me.txtLW_sonstiges.Location = New System.Drawing.Point(82, 141)
        Me.txtLW_sonstiges.Name = "txtLW_sonstiges"
        Me.txtLW_sonstiges.Size = New System.Drawing.Size(212, 20)
        Me.txtLW_sonstiges.TabIndex = 43
        '
        'txtLW_elektrisch
        '
        Me.txtLW_elektrisch.Location = New System.Drawing.Point(82, 115)
        Me.txtLW_elektrisch.Name = "txtLW_elektrisch"
        Me.txtLW_elektrisch.Size = New System.Drawing.Size(212, 20)
        Me.txtLW_elektrisch.TabIndex = 42
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(25, 144)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(51, 13)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "sonstiges"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(25, 118)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(52, 13)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "elektrisch"
        '
        'txtLW_GasLufterwärmer
        '
        Me.txtLW_GasLufterwärmer.Location = New System.Drawing.Point(124, 89)
        Me.txtLW_GasLufterwärmer.Name = "txtLW_GasLufterwärmer"
        Me.txtLW_GasLufterwärmer.Size = New System.Drawing.Size(170, 20)
        Me.txtLW_GasLufterwärmer.TabIndex = 41
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(25, 92)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(93, 13)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "Gas- Lufterwärmer"
        '
        'txtLW_ZHeizung
        '
        Me.txtLW_ZHeizung.Location = New System.Drawing.Point(124, 63)
        Me.txtLW_ZHeizung.Name = "txtLW_ZHeizung"
        Me.txtLW_ZHeizung.Size = New System.Drawing.Size(170, 20)
        Me.txtLW_ZHeizung.TabIndex = 40
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(25, 66)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(77, 13)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Zentralheizung"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(25, 41)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(160, 16)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Art der Wärmeerzeugung:"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(226, 16)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "b) Lufterwärmung:"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.txtAbsaug_elGesLeistung)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.txtAbsaug_Anzahl)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Location = New System.Drawing.Point(3, 881)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(550, 116)
        Me.Panel3.TabIndex = 49
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(288, 68)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(24, 13)
        Me.Label19.TabIndex = 9
        Me.Label19.Text = "kW"
        '
        'txtAbsaug_elGesLeistung
        '
        Me.txtAbsaug_elGesLeistung.Location = New System.Drawing.Point(145, 65)
        Me.txtAbsaug_elGesLeistung.Name = "txtAbsaug_elGesLeistung"
        Me.txtAbsaug_elGesLeistung.Size = New System.Drawing.Size(137, 20)
        Me.txtAbsaug_elGesLeistung.TabIndex = 53
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(25, 68)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(114, 13)
        Me.Label18.TabIndex = 7
        Me.Label18.Text = "elektr. Gesamtleistung:"
        '
        'txtAbsaug_Anzahl
        '
        Me.txtAbsaug_Anzahl.Location = New System.Drawing.Point(82, 39)
        Me.txtAbsaug_Anzahl.Name = "txtAbsaug_Anzahl"
        Me.txtAbsaug_Anzahl.Size = New System.Drawing.Size(137, 20)
        Me.txtAbsaug_Anzahl.TabIndex = 52
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(25, 42)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(42, 13)
        Me.Label17.TabIndex = 5
        Me.Label17.Text = "Anzahl:"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(3, 14)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(226, 22)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "c) Absaugung:"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(386, 994)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(73, 24)
        Me.cmdCancel.TabIndex = 54
        Me.cmdCancel.Text = "Abbrechen"
        Me.cmdCancel.UseVisualStyleBackColor = True
        Me.cmdCancel.Visible = False
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(477, 994)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(73, 24)
        Me.cmdOK.TabIndex = 55
        Me.cmdOK.Text = "Speichern"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'txtCodenr
        '
        Me.txtCodenr.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtCodenr.Location = New System.Drawing.Point(506, 156)
        Me.txtCodenr.Name = "txtCodenr"
        Me.txtCodenr.ReadOnly = True
        Me.txtCodenr.Size = New System.Drawing.Size(47, 20)
        Me.txtCodenr.TabIndex = 62
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(441, 159)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 13)
        Me.Label8.TabIndex = 68
        Me.Label8.Text = "CODE-NR."
        '
        'txtJahr
        '
        Me.txtJahr.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtJahr.Location = New System.Drawing.Point(391, 156)
        Me.txtJahr.Name = "txtJahr"
        Me.txtJahr.ReadOnly = True
        Me.txtJahr.Size = New System.Drawing.Size(44, 20)
        Me.txtJahr.TabIndex = 61
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(350, 159)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 67
        Me.Label7.Text = "JAHR"
        '
        'txtBlattnr
        '
        Me.txtBlattnr.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtBlattnr.Location = New System.Drawing.Point(303, 156)
        Me.txtBlattnr.Name = "txtBlattnr"
        Me.txtBlattnr.ReadOnly = True
        Me.txtBlattnr.Size = New System.Drawing.Size(41, 20)
        Me.txtBlattnr.TabIndex = 60
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(234, 159)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 13)
        Me.Label6.TabIndex = 66
        Me.Label6.Text = "BLATT-NR."
        '
        'txtEBBAbkuerzung
        '
        Me.txtEBBAbkuerzung.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtEBBAbkuerzung.Location = New System.Drawing.Point(334, 130)
        Me.txtEBBAbkuerzung.Name = "txtEBBAbkuerzung"
        Me.txtEBBAbkuerzung.ReadOnly = True
        Me.txtEBBAbkuerzung.Size = New System.Drawing.Size(219, 20)
        Me.txtEBBAbkuerzung.TabIndex = 59
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(260, 133)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 13)
        Me.Label5.TabIndex = 65
        Me.Label5.Text = "ABKÜRZUNG"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(260, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(194, 13)
        Me.Label4.TabIndex = 64
        Me.Label4.Text = "ENERGIEBUCHHALTUNGSBEREICH-"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(260, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 13)
        Me.Label3.TabIndex = 63
        Me.Label3.Text = "ANSCHRIFT"
        '
        'txtAnschrift3
        '
        Me.txtAnschrift3.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtAnschrift3.Location = New System.Drawing.Point(334, 66)
        Me.txtAnschrift3.Name = "txtAnschrift3"
        Me.txtAnschrift3.ReadOnly = True
        Me.txtAnschrift3.Size = New System.Drawing.Size(219, 20)
        Me.txtAnschrift3.TabIndex = 58
        '
        'txtAnschrift2
        '
        Me.txtAnschrift2.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtAnschrift2.Location = New System.Drawing.Point(334, 40)
        Me.txtAnschrift2.Name = "txtAnschrift2"
        Me.txtAnschrift2.ReadOnly = True
        Me.txtAnschrift2.Size = New System.Drawing.Size(219, 20)
        Me.txtAnschrift2.TabIndex = 57
        '
        'txtAnschrift1
        '
        Me.txtAnschrift1.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtAnschrift1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnschrift1.Location = New System.Drawing.Point(334, 15)
        Me.txtAnschrift1.Name = "txtAnschrift1"
        Me.txtAnschrift1.ReadOnly = True
        Me.txtAnschrift1.Size = New System.Drawing.Size(219, 20)
        Me.txtAnschrift1.TabIndex = 56
        '
        'txtAnmerkung
        '
        Me.txtAnmerkung.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtAnmerkung.Location = New System.Drawing.Point(334, 91)
        Me.txtAnmerkung.Name = "txtAnmerkung"
        Me.txtAnmerkung.ReadOnly = True
        Me.txtAnmerkung.Size = New System.Drawing.Size(219, 20)
        Me.txtAnmerkung.TabIndex = 69
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(75, 86)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(105, 24)
        Me.Label44.TabIndex = 70
        Me.Label44.Text = "LÜFTUNG"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Uc_GDL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label44)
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
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Uc_GDL"
        Me.Size = New System.Drawing.Size(566, 1026)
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
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtLW_GasLufterwärmer As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtLW_ZHeizung As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtLW_sonstiges As System.Windows.Forms.TextBox
    Friend WithEvents txtLW_elektrisch As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtAbsaug_elGesLeistung As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtAbsaug_Anzahl As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtLKA_sonstiges As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtLW_ZuLuftew_Anzahl As System.Windows.Forms.TextBox
    Friend WithEvents txtLW_ZuLuftew_Hleistung As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtLW_sonstiges_Anzahl As System.Windows.Forms.TextBox
    Friend WithEvents txtLW_sonstiges_Hleistung As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtLW_LHZuluft_Anzahl As System.Windows.Forms.TextBox
    Friend WithEvents txtLW_LHZuluft_Hleistung As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtLW_LHUmluft_Anzahl As System.Windows.Forms.TextBox
    Friend WithEvents txtLW_LHUmluft_Hleistung As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents chkLKA_Lüftungsanlag As System.Windows.Forms.CheckBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents chkLKA_Absaug As System.Windows.Forms.CheckBox
    Friend WithEvents chkLKA_Klima As System.Windows.Forms.CheckBox
    Friend WithEvents chkLKA_Abluft As System.Windows.Forms.CheckBox
    Friend WithEvents chkLKA_Luftkühl As System.Windows.Forms.CheckBox
    Friend WithEvents chkLKA_Lufterwärm As System.Windows.Forms.CheckBox
    Friend WithEvents chkLKA_sonstiges_stunden As System.Windows.Forms.CheckBox
    Friend WithEvents chkLKA_sonstiges_monat As System.Windows.Forms.CheckBox
    Friend WithEvents chkLKA_sonstiges_jahr As System.Windows.Forms.CheckBox
    Friend WithEvents chkLKA_Absaug_stunden As System.Windows.Forms.CheckBox
    Friend WithEvents chkLKA_Klima_stunden As System.Windows.Forms.CheckBox
    Friend WithEvents chkLKA_Abluft_stunden As System.Windows.Forms.CheckBox
    Friend WithEvents chkLKA_Luftkühl_stunden As System.Windows.Forms.CheckBox
    Friend WithEvents chkLKA_Lufterwärm_stunde As System.Windows.Forms.CheckBox
    Friend WithEvents chkLKA_Lüftungsanlag_stunden As System.Windows.Forms.CheckBox
    Friend WithEvents chkLKA_Absaug_monat As System.Windows.Forms.CheckBox
    Friend WithEvents chkLKA_Klima_monat As System.Windows.Forms.CheckBox
    Friend WithEvents chkLKA_Abluft_monat As System.Windows.Forms.CheckBox
    Friend WithEvents chkLKA_Luftkühl_monat As System.Windows.Forms.CheckBox
    Friend WithEvents chkLKA_Lufterwärm_monat As System.Windows.Forms.CheckBox
    Friend WithEvents chkLKA_Lüftungsanlag_monat As System.Windows.Forms.CheckBox
    Friend WithEvents chkLKA_Absaug_jahr As System.Windows.Forms.CheckBox
    Friend WithEvents chkLKA_Klima_jahr As System.Windows.Forms.CheckBox
    Friend WithEvents chkLKA_Abluft_jahr As System.Windows.Forms.CheckBox
    Friend WithEvents chkLKA_Luftkühl_jahr As System.Windows.Forms.CheckBox
    Friend WithEvents chkLKA_Lufterwärm_jahr As System.Windows.Forms.CheckBox
    Friend WithEvents chkLKA_Lüftungsanlag_jahr As System.Windows.Forms.CheckBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents txtCodenr As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtJahr As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtBlattnr As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtEBBAbkuerzung As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtAnschrift3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAnschrift2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAnschrift1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAnmerkung As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label

End Class
