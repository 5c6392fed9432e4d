<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_GDS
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkBlindstrom = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtWachanlage_Typ = New System.Windows.Forms.TextBox
        Me.txtWachanlage_Jahr = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtWachanlage_Fabrikat = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.chkWachAnlage = New System.Windows.Forms.CheckBox
        Me.TPanStrom = New System.Windows.Forms.TableLayoutPanel
        Me.PanHeiz_BlockKw = New System.Windows.Forms.Panel
        Me.Label23 = New System.Windows.Forms.Label
        Me.chkHeiz = New System.Windows.Forms.CheckBox
        Me.PanWachAnlage = New System.Windows.Forms.Panel
        Me.PanStrom_EigErz = New System.Windows.Forms.Panel
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.chkEigenStrom = New System.Windows.Forms.CheckBox
        Me.PanStrom_EigErz_Eingabe = New System.Windows.Forms.Panel
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtEigErz_Energieträger = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtEigErz_Baujahr = New System.Windows.Forms.TextBox
        Me.txtEigErz_elektLeistung = New System.Windows.Forms.TextBox
        Me.txtEigErz_Motorleistung = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtEigErz_Fabrikat = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtEigErz_Typ = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.PanHeiz_BlockKw_Eingabe = New System.Windows.Forms.Panel
        Me.txtHeizKw_Typ = New System.Windows.Forms.TextBox
        Me.txtHeizKw_Energieträger = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtHeizKw_elektLeistung = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtHeizKw_Baujahr = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtHeizKw_thermLeistung = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtHeizKw_Fabrikat = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.PanSonstiges = New System.Windows.Forms.Panel
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.txtSonstigesKw = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtSonstiges = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.PanWachAnlage_Eingabe = New System.Windows.Forms.Panel
        Me.PanStrom_BlindKompAnlage = New System.Windows.Forms.Panel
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
        Me.Label34 = New System.Windows.Forms.Label
        CType(Me.m_errPro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TPanStrom.SuspendLayout()
        Me.PanHeiz_BlockKw.SuspendLayout()
        Me.PanWachAnlage.SuspendLayout()
        Me.PanStrom_EigErz.SuspendLayout()
        Me.PanStrom_EigErz_Eingabe.SuspendLayout()
        Me.PanHeiz_BlockKw_Eingabe.SuspendLayout()
        Me.PanSonstiges.SuspendLayout()
        Me.PanWachAnlage_Eingabe.SuspendLayout()
        Me.PanStrom_BlindKompAnlage.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(77, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 39)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "GD-S"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(36, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(178, 24)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "GEBÄUDEDATEN"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkBlindstrom
        '
        Me.chkBlindstrom.AutoSize = True
        Me.chkBlindstrom.Location = New System.Drawing.Point(20, 38)
        Me.chkBlindstrom.Name = "chkBlindstrom"
        Me.chkBlindstrom.Size = New System.Drawing.Size(77, 17)
        Me.chkBlindstrom.TabIndex = 8
        Me.chkBlindstrom.Text = "vorhanden"
        Me.chkBlindstrom.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(3, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(317, 16)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "a) BLINDSTROMKOMPENSATIONSANLAGE:"
        '
        'txtWachanlage_Typ
        '
        Me.txtWachanlage_Typ.Location = New System.Drawing.Point(304, 29)
        Me.txtWachanlage_Typ.Name = "txtWachanlage_Typ"
        Me.txtWachanlage_Typ.Size = New System.Drawing.Size(210, 20)
        Me.txtWachanlage_Typ.TabIndex = 11
        '
        'txtWachanlage_Jahr
        '
        Me.txtWachanlage_Jahr.Location = New System.Drawing.Point(304, 55)
        Me.txtWachanlage_Jahr.Name = "txtWachanlage_Jahr"
        Me.txtWachanlage_Jahr.Size = New System.Drawing.Size(210, 20)
        Me.txtWachanlage_Jahr.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(253, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 13)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Fabrikat"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(273, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(25, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Typ"
        '
        'txtWachanlage_Fabrikat
        '
        Me.txtWachanlage_Fabrikat.Location = New System.Drawing.Point(304, 3)
        Me.txtWachanlage_Fabrikat.Name = "txtWachanlage_Fabrikat"
        Me.txtWachanlage_Fabrikat.Size = New System.Drawing.Size(210, 20)
        Me.txtWachanlage_Fabrikat.TabIndex = 10
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(210, 58)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 13)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "Jahr des Einbaus"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(0, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(290, 16)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "b) MAXIMUMÜBERWACHUNGSANLAGE:"
        '
        'chkWachAnlage
        '
        Me.chkWachAnlage.AutoSize = True
        Me.chkWachAnlage.Location = New System.Drawing.Point(17, 39)
        Me.chkWachAnlage.Name = "chkWachAnlage"
        Me.chkWachAnlage.Size = New System.Drawing.Size(77, 17)
        Me.chkWachAnlage.TabIndex = 9
        Me.chkWachAnlage.Text = "vorhanden"
        Me.chkWachAnlage.UseVisualStyleBackColor = True
        '
        'TPanStrom
        '
        Me.TPanStrom.ColumnCount = 1
        Me.TPanStrom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TPanStrom.Controls.Add(Me.PanHeiz_BlockKw, 0, 4)
        Me.TPanStrom.Controls.Add(Me.PanWachAnlage, 0, 0)
        Me.TPanStrom.Controls.Add(Me.PanStrom_EigErz, 0, 2)
        Me.TPanStrom.Controls.Add(Me.PanStrom_EigErz_Eingabe, 0, 3)
        Me.TPanStrom.Controls.Add(Me.PanHeiz_BlockKw_Eingabe, 0, 5)
        Me.TPanStrom.Controls.Add(Me.PanSonstiges, 0, 6)
        Me.TPanStrom.Controls.Add(Me.PanWachAnlage_Eingabe, 0, 1)
        Me.TPanStrom.Location = New System.Drawing.Point(20, 254)
        Me.TPanStrom.Name = "TPanStrom"
        Me.TPanStrom.RowCount = 7
        Me.TPanStrom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.TPanStrom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.TPanStrom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TPanStrom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.TPanStrom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.TPanStrom.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.TPanStrom.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TPanStrom.Size = New System.Drawing.Size(569, 327)
        Me.TPanStrom.TabIndex = 38
        '
        'PanHeiz_BlockKw
        '
        Me.PanHeiz_BlockKw.Controls.Add(Me.Label23)
        Me.PanHeiz_BlockKw.Controls.Add(Me.chkHeiz)
        Me.PanHeiz_BlockKw.Location = New System.Drawing.Point(3, 158)
        Me.PanHeiz_BlockKw.Name = "PanHeiz_BlockKw"
        Me.PanHeiz_BlockKw.Size = New System.Drawing.Size(563, 59)
        Me.PanHeiz_BlockKw.TabIndex = 4
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(14, 7)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(138, 13)
        Me.Label23.TabIndex = 17
        Me.Label23.Text = "2.) Blockheizkraftwerk:"
        '
        'chkHeiz
        '
        Me.chkHeiz.AutoSize = True
        Me.chkHeiz.Location = New System.Drawing.Point(17, 37)
        Me.chkHeiz.Name = "chkHeiz"
        Me.chkHeiz.Size = New System.Drawing.Size(77, 17)
        Me.chkHeiz.TabIndex = 20
        Me.chkHeiz.Text = "vorhanden"
        Me.chkHeiz.UseVisualStyleBackColor = True
        '
        'PanWachAnlage
        '
        Me.PanWachAnlage.Controls.Add(Me.Label10)
        Me.PanWachAnlage.Controls.Add(Me.chkWachAnlage)
        Me.PanWachAnlage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanWachAnlage.Location = New System.Drawing.Point(3, 3)
        Me.PanWachAnlage.Name = "PanWachAnlage"
        Me.PanWachAnlage.Size = New System.Drawing.Size(563, 59)
        Me.PanWachAnlage.TabIndex = 1
        '
        'PanStrom_EigErz
        '
        Me.PanStrom_EigErz.Controls.Add(Me.Label14)
        Me.PanStrom_EigErz.Controls.Add(Me.Label15)
        Me.PanStrom_EigErz.Controls.Add(Me.chkEigenStrom)
        Me.PanStrom_EigErz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanStrom_EigErz.Location = New System.Drawing.Point(3, 68)
        Me.PanStrom_EigErz.Name = "PanStrom_EigErz"
        Me.PanStrom_EigErz.Size = New System.Drawing.Size(563, 84)
        Me.PanStrom_EigErz.TabIndex = 2
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(-3, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(224, 16)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "c) EIGENSTROMERZEUGUNG:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(14, 33)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(130, 13)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "1.) Notstromaggregat:"
        '
        'chkEigenStrom
        '
        Me.chkEigenStrom.AutoSize = True
        Me.chkEigenStrom.Location = New System.Drawing.Point(17, 63)
        Me.chkEigenStrom.Name = "chkEigenStrom"
        Me.chkEigenStrom.Size = New System.Drawing.Size(77, 17)
        Me.chkEigenStrom.TabIndex = 13
        Me.chkEigenStrom.Text = "vorhanden"
        Me.chkEigenStrom.UseVisualStyleBackColor = True
        '
        'PanStrom_EigErz_Eingabe
        '
        Me.PanStrom_EigErz_Eingabe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanStrom_EigErz_Eingabe.Controls.Add(Me.Label16)
        Me.PanStrom_EigErz_Eingabe.Controls.Add(Me.txtEigErz_Energieträger)
        Me.PanStrom_EigErz_Eingabe.Controls.Add(Me.Label17)
        Me.PanStrom_EigErz_Eingabe.Controls.Add(Me.Label22)
        Me.PanStrom_EigErz_Eingabe.Controls.Add(Me.Label18)
        Me.PanStrom_EigErz_Eingabe.Controls.Add(Me.txtEigErz_Baujahr)
        Me.PanStrom_EigErz_Eingabe.Controls.Add(Me.txtEigErz_elektLeistung)
        Me.PanStrom_EigErz_Eingabe.Controls.Add(Me.txtEigErz_Motorleistung)
        Me.PanStrom_EigErz_Eingabe.Controls.Add(Me.Label19)
        Me.PanStrom_EigErz_Eingabe.Controls.Add(Me.txtEigErz_Fabrikat)
        Me.PanStrom_EigErz_Eingabe.Controls.Add(Me.Label20)
        Me.PanStrom_EigErz_Eingabe.Controls.Add(Me.txtEigErz_Typ)
        Me.PanStrom_EigErz_Eingabe.Controls.Add(Me.Label21)
        Me.PanStrom_EigErz_Eingabe.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanStrom_EigErz_Eingabe.Location = New System.Drawing.Point(20, 158)
        Me.PanStrom_EigErz_Eingabe.Name = "PanStrom_EigErz_Eingabe"
        Me.PanStrom_EigErz_Eingabe.Size = New System.Drawing.Size(546, 1)
        Me.PanStrom_EigErz_Eingabe.TabIndex = 3
        Me.PanStrom_EigErz_Eingabe.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(228, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(70, 13)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "Energieträger"
        '
        'txtEigErz_Energieträger
        '
        Me.txtEigErz_Energieträger.Location = New System.Drawing.Point(304, 3)
        Me.txtEigErz_Energieträger.Name = "txtEigErz_Energieträger"
        Me.txtEigErz_Energieträger.Size = New System.Drawing.Size(210, 20)
        Me.txtEigErz_Energieträger.TabIndex = 14
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(253, 32)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(45, 13)
        Me.Label17.TabIndex = 5
        Me.Label17.Text = "Fabrikat"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(520, 84)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(24, 13)
        Me.Label22.TabIndex = 16
        Me.Label22.Text = "kW"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(271, 58)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(25, 13)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "Typ"
        '
        'txtEigErz_Baujahr
        '
        Me.txtEigErz_Baujahr.Location = New System.Drawing.Point(304, 133)
        Me.txtEigErz_Baujahr.Name = "txtEigErz_Baujahr"
        Me.txtEigErz_Baujahr.Size = New System.Drawing.Size(210, 20)
        Me.txtEigErz_Baujahr.TabIndex = 19
        '
        'txtEigErz_elektLeistung
        '
        Me.txtEigErz_elektLeistung.Location = New System.Drawing.Point(304, 81)
        Me.txtEigErz_elektLeistung.Name = "txtEigErz_elektLeistung"
        Me.txtEigErz_elektLeistung.Size = New System.Drawing.Size(210, 20)
        Me.txtEigErz_elektLeistung.TabIndex = 17
        '
        'txtEigErz_Motorleistung
        '
        Me.txtEigErz_Motorleistung.Location = New System.Drawing.Point(304, 107)
        Me.txtEigErz_Motorleistung.Name = "txtEigErz_Motorleistung"
        Me.txtEigErz_Motorleistung.Size = New System.Drawing.Size(210, 20)
        Me.txtEigErz_Motorleistung.TabIndex = 18
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(195, 84)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(101, 13)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "elektrische Leistung"
        '
        'txtEigErz_Fabrikat
        '
        Me.txtEigErz_Fabrikat.Location = New System.Drawing.Point(304, 29)
        Me.txtEigErz_Fabrikat.Name = "txtEigErz_Fabrikat"
        Me.txtEigErz_Fabrikat.Size = New System.Drawing.Size(210, 20)
        Me.txtEigErz_Fabrikat.TabIndex = 15
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(228, 110)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(70, 13)
        Me.Label20.TabIndex = 9
        Me.Label20.Text = "Motorleistung"
        '
        'txtEigErz_Typ
        '
        Me.txtEigErz_Typ.Location = New System.Drawing.Point(304, 55)
        Me.txtEigErz_Typ.Name = "txtEigErz_Typ"
        Me.txtEigErz_Typ.Size = New System.Drawing.Size(210, 20)
        Me.txtEigErz_Typ.TabIndex = 16
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(253, 136)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(43, 13)
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "Baujahr"
        '
        'PanHeiz_BlockKw_Eingabe
        '
        Me.PanHeiz_BlockKw_Eingabe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanHeiz_BlockKw_Eingabe.Controls.Add(Me.txtHeizKw_Typ)
        Me.PanHeiz_BlockKw_Eingabe.Controls.Add(Me.txtHeizKw_Energieträger)
        Me.PanHeiz_BlockKw_Eingabe.Controls.Add(Me.Label26)
        Me.PanHeiz_BlockKw_Eingabe.Controls.Add(Me.txtHeizKw_elektLeistung)
        Me.PanHeiz_BlockKw_Eingabe.Controls.Add(Me.Label27)
        Me.PanHeiz_BlockKw_Eingabe.Controls.Add(Me.txtHeizKw_Baujahr)
        Me.PanHeiz_BlockKw_Eingabe.Controls.Add(Me.Label25)
        Me.PanHeiz_BlockKw_Eingabe.Controls.Add(Me.txtHeizKw_thermLeistung)
        Me.PanHeiz_BlockKw_Eingabe.Controls.Add(Me.Label28)
        Me.PanHeiz_BlockKw_Eingabe.Controls.Add(Me.Label30)
        Me.PanHeiz_BlockKw_Eingabe.Controls.Add(Me.Label24)
        Me.PanHeiz_BlockKw_Eingabe.Controls.Add(Me.txtHeizKw_Fabrikat)
        Me.PanHeiz_BlockKw_Eingabe.Controls.Add(Me.Label29)
        Me.PanHeiz_BlockKw_Eingabe.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanHeiz_BlockKw_Eingabe.Location = New System.Drawing.Point(20, 223)
        Me.PanHeiz_BlockKw_Eingabe.Name = "PanHeiz_BlockKw_Eingabe"
        Me.PanHeiz_BlockKw_Eingabe.Size = New System.Drawing.Size(546, 1)
        Me.PanHeiz_BlockKw_Eingabe.TabIndex = 5
        Me.PanHeiz_BlockKw_Eingabe.Visible = False
        '
        'txtHeizKw_Typ
        '
        Me.txtHeizKw_Typ.Location = New System.Drawing.Point(304, 55)
        Me.txtHeizKw_Typ.Name = "txtHeizKw_Typ"
        Me.txtHeizKw_Typ.Size = New System.Drawing.Size(210, 20)
        Me.txtHeizKw_Typ.TabIndex = 23
        '
        'txtHeizKw_Energieträger
        '
        Me.txtHeizKw_Energieträger.Location = New System.Drawing.Point(304, 3)
        Me.txtHeizKw_Energieträger.Name = "txtHeizKw_Energieträger"
        Me.txtHeizKw_Energieträger.Size = New System.Drawing.Size(210, 20)
        Me.txtHeizKw_Energieträger.TabIndex = 21
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(255, 136)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(43, 13)
        Me.Label26.TabIndex = 28
        Me.Label26.Text = "Baujahr"
        '
        'txtHeizKw_elektLeistung
        '
        Me.txtHeizKw_elektLeistung.Location = New System.Drawing.Point(304, 81)
        Me.txtHeizKw_elektLeistung.Name = "txtHeizKw_elektLeistung"
        Me.txtHeizKw_elektLeistung.Size = New System.Drawing.Size(210, 20)
        Me.txtHeizKw_elektLeistung.TabIndex = 24
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(253, 32)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(45, 13)
        Me.Label27.TabIndex = 29
        Me.Label27.Text = "Fabrikat"
        '
        'txtHeizKw_Baujahr
        '
        Me.txtHeizKw_Baujahr.Location = New System.Drawing.Point(304, 133)
        Me.txtHeizKw_Baujahr.Name = "txtHeizKw_Baujahr"
        Me.txtHeizKw_Baujahr.Size = New System.Drawing.Size(210, 20)
        Me.txtHeizKw_Baujahr.TabIndex = 26
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(271, 58)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(25, 13)
        Me.Label25.TabIndex = 27
        Me.Label25.Text = "Typ"
        '
        'txtHeizKw_thermLeistung
        '
        Me.txtHeizKw_thermLeistung.Location = New System.Drawing.Point(304, 107)
        Me.txtHeizKw_thermLeistung.Name = "txtHeizKw_thermLeistung"
        Me.txtHeizKw_thermLeistung.Size = New System.Drawing.Size(210, 20)
        Me.txtHeizKw_thermLeistung.TabIndex = 25
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(197, 84)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(101, 13)
        Me.Label28.TabIndex = 30
        Me.Label28.Text = "elektrische Leistung"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(520, 84)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(24, 13)
        Me.Label30.TabIndex = 32
        Me.Label30.Text = "kW"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(228, 10)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(70, 13)
        Me.Label24.TabIndex = 26
        Me.Label24.Text = "Energieträger"
        '
        'txtHeizKw_Fabrikat
        '
        Me.txtHeizKw_Fabrikat.Location = New System.Drawing.Point(304, 29)
        Me.txtHeizKw_Fabrikat.Name = "txtHeizKw_Fabrikat"
        Me.txtHeizKw_Fabrikat.Size = New System.Drawing.Size(210, 20)
        Me.txtHeizKw_Fabrikat.TabIndex = 22
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(197, 110)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(101, 13)
        Me.Label29.TabIndex = 31
        Me.Label29.Text = "thermische Leistung"
        '
        'PanSonstiges
        '
        Me.PanSonstiges.Controls.Add(Me.cmdCancel)
        Me.PanSonstiges.Controls.Add(Me.cmdOK)
        Me.PanSonstiges.Controls.Add(Me.txtSonstigesKw)
        Me.PanSonstiges.Controls.Add(Me.Label31)
        Me.PanSonstiges.Controls.Add(Me.Label32)
        Me.PanSonstiges.Controls.Add(Me.txtSonstiges)
        Me.PanSonstiges.Controls.Add(Me.Label33)
        Me.PanSonstiges.Location = New System.Drawing.Point(3, 223)
        Me.PanSonstiges.Name = "PanSonstiges"
        Me.PanSonstiges.Size = New System.Drawing.Size(560, 98)
        Me.PanSonstiges.TabIndex = 6
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(394, 66)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(73, 24)
        Me.cmdCancel.TabIndex = 38
        Me.cmdCancel.Text = "Abbrechen"
        Me.cmdCancel.UseVisualStyleBackColor = True
        Me.cmdCancel.Visible = False
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(485, 66)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(73, 24)
        Me.cmdOK.TabIndex = 39
        Me.cmdOK.Text = "Speichern"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'txtSonstigesKw
        '
        Me.txtSonstigesKw.Location = New System.Drawing.Point(432, 31)
        Me.txtSonstigesKw.Name = "txtSonstigesKw"
        Me.txtSonstigesKw.Size = New System.Drawing.Size(100, 20)
        Me.txtSonstigesKw.TabIndex = 28
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(14, 8)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(85, 13)
        Me.Label31.TabIndex = 33
        Me.Label31.Text = "3.) Sonstiges:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(347, 34)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(79, 13)
        Me.Label32.TabIndex = 34
        Me.Label32.Text = "elektr. Leistung"
        '
        'txtSonstiges
        '
        Me.txtSonstiges.Location = New System.Drawing.Point(17, 31)
        Me.txtSonstiges.Name = "txtSonstiges"
        Me.txtSonstiges.Size = New System.Drawing.Size(325, 20)
        Me.txtSonstiges.TabIndex = 27
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(537, 34)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(24, 13)
        Me.Label33.TabIndex = 37
        Me.Label33.Text = "kW"
        '
        'PanWachAnlage_Eingabe
        '
        Me.PanWachAnlage_Eingabe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanWachAnlage_Eingabe.Controls.Add(Me.txtWachanlage_Typ)
        Me.PanWachAnlage_Eingabe.Controls.Add(Me.txtWachanlage_Fabrikat)
        Me.PanWachAnlage_Eingabe.Controls.Add(Me.txtWachanlage_Jahr)
        Me.PanWachAnlage_Eingabe.Controls.Add(Me.Label13)
        Me.PanWachAnlage_Eingabe.Controls.Add(Me.Label11)
        Me.PanWachAnlage_Eingabe.Controls.Add(Me.Label12)
        Me.PanWachAnlage_Eingabe.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanWachAnlage_Eingabe.Location = New System.Drawing.Point(20, 68)
        Me.PanWachAnlage_Eingabe.Name = "PanWachAnlage_Eingabe"
        Me.PanWachAnlage_Eingabe.Size = New System.Drawing.Size(546, 1)
        Me.PanWachAnlage_Eingabe.TabIndex = 0
        Me.PanWachAnlage_Eingabe.Visible = False
        '
        'PanStrom_BlindKompAnlage
        '
        Me.PanStrom_BlindKompAnlage.Controls.Add(Me.chkBlindstrom)
        Me.PanStrom_BlindKompAnlage.Controls.Add(Me.Label9)
        Me.PanStrom_BlindKompAnlage.Location = New System.Drawing.Point(20, 187)
        Me.PanStrom_BlindKompAnlage.Name = "PanStrom_BlindKompAnlage"
        Me.PanStrom_BlindKompAnlage.Size = New System.Drawing.Size(569, 64)
        Me.PanStrom_BlindKompAnlage.TabIndex = 17
        '
        'txtCodenr
        '
        Me.txtCodenr.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtCodenr.Location = New System.Drawing.Point(542, 164)
        Me.txtCodenr.Name = "txtCodenr"
        Me.txtCodenr.ReadOnly = True
        Me.txtCodenr.Size = New System.Drawing.Size(47, 20)
        Me.txtCodenr.TabIndex = 52
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(477, 167)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 13)
        Me.Label8.TabIndex = 58
        Me.Label8.Text = "CODE-NR."
        '
        'txtJahr
        '
        Me.txtJahr.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtJahr.Location = New System.Drawing.Point(427, 164)
        Me.txtJahr.Name = "txtJahr"
        Me.txtJahr.ReadOnly = True
        Me.txtJahr.Size = New System.Drawing.Size(44, 20)
        Me.txtJahr.TabIndex = 51
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(386, 167)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 57
        Me.Label7.Text = "JAHR"
        '
        'txtBlattnr
        '
        Me.txtBlattnr.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtBlattnr.Location = New System.Drawing.Point(339, 164)
        Me.txtBlattnr.Name = "txtBlattnr"
        Me.txtBlattnr.ReadOnly = True
        Me.txtBlattnr.Size = New System.Drawing.Size(41, 20)
        Me.txtBlattnr.TabIndex = 50
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(270, 167)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 13)
        Me.Label6.TabIndex = 56
        Me.Label6.Text = "BLATT-NR."
        '
        'txtEBBAbkuerzung
        '
        Me.txtEBBAbkuerzung.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtEBBAbkuerzung.Location = New System.Drawing.Point(370, 138)
        Me.txtEBBAbkuerzung.Name = "txtEBBAbkuerzung"
        Me.txtEBBAbkuerzung.ReadOnly = True
        Me.txtEBBAbkuerzung.Size = New System.Drawing.Size(219, 20)
        Me.txtEBBAbkuerzung.TabIndex = 49
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(296, 141)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 13)
        Me.Label5.TabIndex = 55
        Me.Label5.Text = "ABKÜRZUNG"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(296, 122)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(194, 13)
        Me.Label4.TabIndex = 54
        Me.Label4.Text = "ENERGIEBUCHHALTUNGSBEREICH-"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(296, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 13)
        Me.Label3.TabIndex = 53
        Me.Label3.Text = "ANSCHRIFT"
        '
        'txtAnschrift3
        '
        Me.txtAnschrift3.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtAnschrift3.Location = New System.Drawing.Point(370, 66)
        Me.txtAnschrift3.Name = "txtAnschrift3"
        Me.txtAnschrift3.ReadOnly = True
        Me.txtAnschrift3.Size = New System.Drawing.Size(219, 20)
        Me.txtAnschrift3.TabIndex = 48
        '
        'txtAnschrift2
        '
        Me.txtAnschrift2.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtAnschrift2.Location = New System.Drawing.Point(370, 40)
        Me.txtAnschrift2.Name = "txtAnschrift2"
        Me.txtAnschrift2.ReadOnly = True
        Me.txtAnschrift2.Size = New System.Drawing.Size(219, 20)
        Me.txtAnschrift2.TabIndex = 47
        '
        'txtAnschrift1
        '
        Me.txtAnschrift1.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtAnschrift1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnschrift1.Location = New System.Drawing.Point(370, 15)
        Me.txtAnschrift1.Name = "txtAnschrift1"
        Me.txtAnschrift1.ReadOnly = True
        Me.txtAnschrift1.Size = New System.Drawing.Size(219, 20)
        Me.txtAnschrift1.TabIndex = 46
        '
        'txtAnmerkung
        '
        Me.txtAnmerkung.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtAnmerkung.Location = New System.Drawing.Point(370, 92)
        Me.txtAnmerkung.Name = "txtAnmerkung"
        Me.txtAnmerkung.ReadOnly = True
        Me.txtAnmerkung.Size = New System.Drawing.Size(219, 20)
        Me.txtAnmerkung.TabIndex = 59
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(84, 78)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(83, 24)
        Me.Label34.TabIndex = 60
        Me.Label34.Text = "STROM"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uc_GDS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label34)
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
        Me.Controls.Add(Me.TPanStrom)
        Me.Controls.Add(Me.PanStrom_BlindKompAnlage)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "uc_GDS"
        Me.Size = New System.Drawing.Size(600, 590)
        CType(Me.m_errPro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TPanStrom.ResumeLayout(False)
        Me.PanHeiz_BlockKw.ResumeLayout(False)
        Me.PanHeiz_BlockKw.PerformLayout()
        Me.PanWachAnlage.ResumeLayout(False)
        Me.PanWachAnlage.PerformLayout()
        Me.PanStrom_EigErz.ResumeLayout(False)
        Me.PanStrom_EigErz.PerformLayout()
        Me.PanStrom_EigErz_Eingabe.ResumeLayout(False)
        Me.PanStrom_EigErz_Eingabe.PerformLayout()
        Me.PanHeiz_BlockKw_Eingabe.ResumeLayout(False)
        Me.PanHeiz_BlockKw_Eingabe.PerformLayout()
        Me.PanSonstiges.ResumeLayout(False)
        Me.PanSonstiges.PerformLayout()
        Me.PanWachAnlage_Eingabe.ResumeLayout(False)
        Me.PanWachAnlage_Eingabe.PerformLayout()
        Me.PanStrom_BlindKompAnlage.ResumeLayout(False)
        Me.PanStrom_BlindKompAnlage.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkBlindstrom As System.Windows.Forms.CheckBox
    Friend WithEvents chkWachAnlage As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtWachanlage_Jahr As System.Windows.Forms.TextBox
    Friend WithEvents txtWachanlage_Typ As System.Windows.Forms.TextBox
    Friend WithEvents txtWachanlage_Fabrikat As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chkEigenStrom As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtEigErz_Fabrikat As System.Windows.Forms.TextBox
    Friend WithEvents txtEigErz_Energieträger As System.Windows.Forms.TextBox
    Friend WithEvents txtEigErz_Typ As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtEigErz_elektLeistung As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtHeizKw_elektLeistung As System.Windows.Forms.TextBox
    Friend WithEvents txtHeizKw_Typ As System.Windows.Forms.TextBox
    Friend WithEvents txtHeizKw_Energieträger As System.Windows.Forms.TextBox
    Friend WithEvents chkHeiz As System.Windows.Forms.CheckBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtEigErz_Baujahr As System.Windows.Forms.TextBox
    Friend WithEvents txtEigErz_Motorleistung As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtHeizKw_Fabrikat As System.Windows.Forms.TextBox
    Friend WithEvents txtHeizKw_thermLeistung As System.Windows.Forms.TextBox
    Friend WithEvents txtHeizKw_Baujahr As System.Windows.Forms.TextBox
    Friend WithEvents txtSonstiges As System.Windows.Forms.TextBox
    Friend WithEvents txtSonstigesKw As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TPanStrom As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PanWachAnlage_Eingabe As System.Windows.Forms.Panel
    Friend WithEvents PanWachAnlage As System.Windows.Forms.Panel
    Friend WithEvents PanStrom_EigErz As System.Windows.Forms.Panel
    Friend WithEvents PanStrom_EigErz_Eingabe As System.Windows.Forms.Panel
    Friend WithEvents PanHeiz_BlockKw_Eingabe As System.Windows.Forms.Panel
    Friend WithEvents PanSonstiges As System.Windows.Forms.Panel
    Friend WithEvents PanStrom_BlindKompAnlage As System.Windows.Forms.Panel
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
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents PanHeiz_BlockKw As System.Windows.Forms.Panel
End Class
