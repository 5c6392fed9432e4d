<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZuwGRST
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmdBDL = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbBEZ = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbGEM = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbKG = New System.Windows.Forms.ComboBox()
        Me.dgGRST = New TORTERIO.TORTERIO_DataGridView()
        Me.colAddGRST = New TORTERIO.TORTERIO_LinkColumn()
        Me.colGSTNR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colKGNR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEZNR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGSTADR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSpan = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dgZugwGRST = New TORTERIO.TORTERIO_DataGridView()
        Me.colRem = New TORTERIO.TORTERIO_LinkColumn()
        Me.colBEZGEM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colKGKG = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGRST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAbschnitte = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFLAECHE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSysDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInVerkauf = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colInVerkaufData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colKG = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmdBack = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.DataGridViewLinkColumn1 = New TORTERIO.TORTERIO_LinkColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewLinkColumn2 = New TORTERIO.TORTERIO_LinkColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgGRST, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgZugwGRST, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdBDL
        '
        Me.cmdBDL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmdBDL.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.cmdBDL.FormattingEnabled = True
        Me.cmdBDL.Location = New System.Drawing.Point(202, 138)
        Me.cmdBDL.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdBDL.Name = "cmdBDL"
        Me.cmdBDL.Size = New System.Drawing.Size(231, 23)
        Me.cmdBDL.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 139)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Bundesland"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 164)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 15)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Bezirk"
        '
        'cmbBEZ
        '
        Me.cmbBEZ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBEZ.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.cmbBEZ.FormattingEnabled = True
        Me.cmbBEZ.Location = New System.Drawing.Point(202, 163)
        Me.cmbBEZ.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbBEZ.Name = "cmbBEZ"
        Me.cmbBEZ.Size = New System.Drawing.Size(231, 23)
        Me.cmbBEZ.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 189)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 15)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Gemeinde"
        '
        'cmbGEM
        '
        Me.cmbGEM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGEM.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.cmbGEM.FormattingEnabled = True
        Me.cmbGEM.Location = New System.Drawing.Point(202, 188)
        Me.cmbGEM.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbGEM.Name = "cmbGEM"
        Me.cmbGEM.Size = New System.Drawing.Size(231, 23)
        Me.cmbGEM.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 214)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 15)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Katastralgemeinde"
        '
        'cmbKG
        '
        Me.cmbKG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKG.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.cmbKG.FormattingEnabled = True
        Me.cmbKG.Location = New System.Drawing.Point(202, 213)
        Me.cmbKG.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbKG.Name = "cmbKG"
        Me.cmbKG.Size = New System.Drawing.Size(231, 23)
        Me.cmbKG.TabIndex = 7
        '
        'dgGRST
        '
        Me.dgGRST.AllowUserToAddRows = False
        Me.dgGRST.AllowUserToDeleteRows = False
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.dgGRST.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle21
        Me.dgGRST.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgGRST.BackgroundColor = System.Drawing.Color.White
        Me.dgGRST.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgGRST.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.dgGRST.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgGRST.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colAddGRST, Me.colGSTNR, Me.colKGNR, Me.colEZNR, Me.colGSTADR, Me.colSpan})
        Me.TableLayoutPanel1.SetColumnSpan(Me.dgGRST, 2)
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.Color.Khaki
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgGRST.DefaultCellStyle = DataGridViewCellStyle23
        Me.dgGRST.EnableHeadersVisualStyles = False
        Me.dgGRST.Location = New System.Drawing.Point(3, 274)
        Me.dgGRST.MultiSelect = False
        Me.dgGRST.Name = "dgGRST"
        Me.dgGRST.ReadOnly = True
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgGRST.RowHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.dgGRST.RowHeadersVisible = False
        Me.dgGRST.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgGRST.Size = New System.Drawing.Size(642, 95)
        Me.dgGRST.TabIndex = 9
        '
        'colAddGRST
        '
        Me.colAddGRST.HeaderText = "Hinzufügen"
        Me.colAddGRST.Name = "colAddGRST"
        Me.colAddGRST.ReadOnly = True
        Me.colAddGRST.Text = "Hinzufügen"
        Me.colAddGRST.UseColumnTextForLinkValue = True
        '
        'colGSTNR
        '
        Me.colGSTNR.DataPropertyName = "GSTNR"
        Me.colGSTNR.HeaderText = "GST Nr."
        Me.colGSTNR.Name = "colGSTNR"
        Me.colGSTNR.ReadOnly = True
        '
        'colKGNR
        '
        Me.colKGNR.DataPropertyName = "KGNR"
        Me.colKGNR.HeaderText = "KG Nr."
        Me.colKGNR.Name = "colKGNR"
        Me.colKGNR.ReadOnly = True
        '
        'colEZNR
        '
        Me.colEZNR.DataPropertyName = "EZNR"
        Me.colEZNR.HeaderText = "EZ Nr."
        Me.colEZNR.Name = "colEZNR"
        Me.colEZNR.ReadOnly = True
        '
        'colGSTADR
        '
        Me.colGSTADR.DataPropertyName = "GSTADR"
        Me.colGSTADR.HeaderText = "Adresse"
        Me.colGSTADR.Name = "colGSTADR"
        Me.colGSTADR.ReadOnly = True
        Me.colGSTADR.Width = 150
        '
        'colSpan
        '
        Me.colSpan.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colSpan.HeaderText = ""
        Me.colSpan.Name = "colSpan"
        Me.colSpan.ReadOnly = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(1, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 16)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Grundstücke zuweisen"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 3)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(155, 15)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Zugewiesene Grundstücke"
        '
        'dgZugwGRST
        '
        Me.dgZugwGRST.AllowUserToAddRows = False
        Me.dgZugwGRST.AllowUserToDeleteRows = False
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.dgZugwGRST.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle25
        Me.dgZugwGRST.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgZugwGRST.BackgroundColor = System.Drawing.Color.White
        Me.dgZugwGRST.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgZugwGRST.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.dgZugwGRST.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgZugwGRST.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colRem, Me.colBEZGEM, Me.colKGKG, Me.colEZ, Me.colGRST, Me.colAbschnitte, Me.colFLAECHE, Me.colSysDate, Me.colInVerkauf, Me.colInVerkaufData, Me.colKG})
        Me.TableLayoutPanel1.SetColumnSpan(Me.dgZugwGRST, 2)
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.Color.Khaki
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgZugwGRST.DefaultCellStyle = DataGridViewCellStyle27
        Me.dgZugwGRST.EnableHeadersVisualStyles = False
        Me.dgZugwGRST.Location = New System.Drawing.Point(3, 28)
        Me.dgZugwGRST.MultiSelect = False
        Me.dgZugwGRST.Name = "dgZugwGRST"
        Me.dgZugwGRST.ReadOnly = True
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgZugwGRST.RowHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.dgZugwGRST.RowHeadersVisible = False
        Me.dgZugwGRST.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgZugwGRST.Size = New System.Drawing.Size(642, 95)
        Me.dgZugwGRST.TabIndex = 12
        '
        'colRem
        '
        Me.colRem.HeaderText = "Entfernen"
        Me.colRem.Name = "colRem"
        Me.colRem.ReadOnly = True
        Me.colRem.Text = "Entfernen"
        Me.colRem.UseColumnTextForLinkValue = True
        Me.colRem.Width = 80
        '
        'colBEZGEM
        '
        Me.colBEZGEM.DataPropertyName = "bezgem"
        Me.colBEZGEM.HeaderText = "Bezirk/Gemeinde"
        Me.colBEZGEM.Name = "colBEZGEM"
        Me.colBEZGEM.ReadOnly = True
        Me.colBEZGEM.Width = 120
        '
        'colKGKG
        '
        Me.colKGKG.DataPropertyName = "kgkg"
        Me.colKGKG.HeaderText = "KG-Nr/KG-Name"
        Me.colKGKG.Name = "colKGKG"
        Me.colKGKG.ReadOnly = True
        Me.colKGKG.Width = 120
        '
        'colEZ
        '
        Me.colEZ.DataPropertyName = "eznr"
        Me.colEZ.HeaderText = "Einlagezahl"
        Me.colEZ.Name = "colEZ"
        Me.colEZ.ReadOnly = True
        Me.colEZ.Width = 80
        '
        'colGRST
        '
        Me.colGRST.DataPropertyName = "gstnr"
        Me.colGRST.HeaderText = "Grundstücksnr."
        Me.colGRST.Name = "colGRST"
        Me.colGRST.ReadOnly = True
        '
        'colAbschnitte
        '
        Me.colAbschnitte.DataPropertyName = "abschnittanz"
        Me.colAbschnitte.HeaderText = "Abschnitte"
        Me.colAbschnitte.Name = "colAbschnitte"
        Me.colAbschnitte.ReadOnly = True
        Me.colAbschnitte.Width = 80
        '
        'colFLAECHE
        '
        Me.colFLAECHE.DataPropertyName = "sumFlaeche"
        Me.colFLAECHE.HeaderText = "Fläche"
        Me.colFLAECHE.Name = "colFLAECHE"
        Me.colFLAECHE.ReadOnly = True
        Me.colFLAECHE.Width = 75
        '
        'colSysDate
        '
        Me.colSysDate.HeaderText = "System Datum"
        Me.colSysDate.Name = "colSysDate"
        Me.colSysDate.ReadOnly = True
        Me.colSysDate.Visible = False
        Me.colSysDate.Width = 120
        '
        'colInVerkauf
        '
        Me.colInVerkauf.DataPropertyName = "InVerkaufBool"
        Me.colInVerkauf.HeaderText = "In Verkauf"
        Me.colInVerkauf.Name = "colInVerkauf"
        Me.colInVerkauf.ReadOnly = True
        Me.colInVerkauf.Width = 80
        '
        'colInVerkaufData
        '
        Me.colInVerkaufData.DataPropertyName = "inverkauf"
        Me.colInVerkaufData.HeaderText = "InVerkaufData"
        Me.colInVerkaufData.Name = "colInVerkaufData"
        Me.colInVerkaufData.ReadOnly = True
        Me.colInVerkaufData.Visible = False
        '
        'colKG
        '
        Me.colKG.DataPropertyName = "kgnr"
        Me.colKG.HeaderText = "KGNR"
        Me.colKG.Name = "colKG"
        Me.colKG.ReadOnly = True
        Me.colKG.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 249)
        Me.Label7.Margin = New System.Windows.Forms.Padding(3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 15)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Grundstücke"
        '
        'cmdBack
        '
        Me.cmdBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBack.Location = New System.Drawing.Point(538, 406)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(113, 23)
        Me.cmdBack.TabIndex = 14
        Me.cmdBack.Text = "Abschließen"
        Me.cmdBack.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel5, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.dgZugwGRST, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.dgGRST, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.cmbKG, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.cmbGEM, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.cmbBEZ, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdBDL, 1, 3)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 28)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 10
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(648, 372)
        Me.TableLayoutPanel1.TabIndex = 15
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel1, 2)
        Me.Panel1.Location = New System.Drawing.Point(3, 239)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(642, 3)
        Me.Panel1.TabIndex = 17
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel5, 2)
        Me.Panel5.Location = New System.Drawing.Point(3, 129)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(642, 3)
        Me.Panel5.TabIndex = 17
        '
        'DataGridViewLinkColumn1
        '
        Me.DataGridViewLinkColumn1.HeaderText = "Entfernen"
        Me.DataGridViewLinkColumn1.Name = "DataGridViewLinkColumn1"
        Me.DataGridViewLinkColumn1.ReadOnly = True
        Me.DataGridViewLinkColumn1.Text = "Entfernen"
        Me.DataGridViewLinkColumn1.UseColumnTextForLinkValue = True
        Me.DataGridViewLinkColumn1.Width = 80
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "bezgem"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Bezirk/Gemeinde"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 120
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "kgkg"
        Me.DataGridViewTextBoxColumn2.HeaderText = "KG-Nr/KG-Name"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 120
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "eznr"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Einlagezahl"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 80
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "gstnr"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Grundstücksnr."
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "abschnittanz"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Abschnitte"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 80
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "sumFlaeche"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Fläche"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 75
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "System Datum"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Visible = False
        Me.DataGridViewTextBoxColumn7.Width = 120
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.DataPropertyName = "In Verkaufbool"
        Me.DataGridViewCheckBoxColumn1.HeaderText = "In Verkauf"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.ReadOnly = True
        Me.DataGridViewCheckBoxColumn1.Width = 80
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "inverkauf"
        Me.DataGridViewTextBoxColumn8.HeaderText = "InVerkaufData"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "kgnr"
        Me.DataGridViewTextBoxColumn9.HeaderText = "KGNR"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'DataGridViewLinkColumn2
        '
        Me.DataGridViewLinkColumn2.HeaderText = "Hinzufügen"
        Me.DataGridViewLinkColumn2.Name = "DataGridViewLinkColumn2"
        Me.DataGridViewLinkColumn2.ReadOnly = True
        Me.DataGridViewLinkColumn2.Text = "Hinzufügen"
        Me.DataGridViewLinkColumn2.UseColumnTextForLinkValue = True
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "GSTNR"
        Me.DataGridViewTextBoxColumn10.HeaderText = "GST Nr."
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "KGNR"
        Me.DataGridViewTextBoxColumn11.HeaderText = "KG Nr."
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "EZNR"
        Me.DataGridViewTextBoxColumn12.HeaderText = "EZ Nr."
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "GSTADR"
        Me.DataGridViewTextBoxColumn13.HeaderText = "Adresse"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Width = 150
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn14.HeaderText = ""
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        '
        'ZuwGRST
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.cmdBack)
        Me.Controls.Add(Me.Label5)
        Me.Name = "ZuwGRST"
        Me.Size = New System.Drawing.Size(659, 438)
        CType(Me.dgGRST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgZugwGRST, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdBDL As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbBEZ As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbGEM As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbKG As System.Windows.Forms.ComboBox
    Friend WithEvents dgGRST As TORTERIO.TORTERIO_DataGridView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dgZugwGRST As TORTERIO.TORTERIO_DataGridView
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdBack As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents colAddGRST As TORTERIO.TORTERIO_LinkColumn
    Friend WithEvents colGSTNR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colKGNR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEZNR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGSTADR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSpan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRem As TORTERIO.TORTERIO_LinkColumn
    Friend WithEvents colBEZGEM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colKGKG As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEZ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGRST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAbschnitte As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFLAECHE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSysDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInVerkauf As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colInVerkaufData As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colKG As System.Windows.Forms.DataGridViewTextBoxColumn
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
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewLinkColumn1 As TORTERIO.TORTERIO_LinkColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewLinkColumn2 As TORTERIO.TORTERIO_LinkColumn
End Class
