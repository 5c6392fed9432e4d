<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucAddUEnBereich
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucAddUEnBereich))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtUEnBer = New System.Windows.Forms.TextBox()
        Me.cmdAddUEnBer = New System.Windows.Forms.Button()
        Me.errPro = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.dgUEnBer = New TORTERIO.TORTERIO_DataGridView()
        Me.colEnID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUEnK = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEnBerName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFlaeche = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAnName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAnAdresse = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAnPLZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAnOrt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCodeNR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colJahr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFill = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmbEnber = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.panAddUEnBer = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtUEnBerId = New System.Windows.Forms.TextBox()
        Me.txtUEnBerKurz = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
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
        CType(Me.errPro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgUEnBer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panAddUEnBer.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(8, 18)
        Me.Label40.Margin = New System.Windows.Forms.Padding(3)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(226, 18)
        Me.Label40.TabIndex = 85
        Me.Label40.Text = "Unterenergiebereich anlegen"
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(452, 311)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(82, 23)
        Me.cmdClose.TabIndex = 1
        Me.cmdClose.Text = "Schließen"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.Panel1.Location = New System.Drawing.Point(4, 302)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(540, 3)
        Me.Panel1.TabIndex = 87
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.Panel2.Location = New System.Drawing.Point(4, 42)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(540, 3)
        Me.Panel2.TabIndex = 87
        '
        'txtUEnBer
        '
        Me.txtUEnBer.Location = New System.Drawing.Point(169, 26)
        Me.txtUEnBer.Name = "txtUEnBer"
        Me.txtUEnBer.Size = New System.Drawing.Size(275, 20)
        Me.txtUEnBer.TabIndex = 1
        '
        'cmdAddUEnBer
        '
        Me.cmdAddUEnBer.Enabled = False
        Me.cmdAddUEnBer.Image = My.Resources.Resources.NewReportHS
        Me.cmdAddUEnBer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAddUEnBer.Location = New System.Drawing.Point(450, 23)
        Me.cmdAddUEnBer.Name = "cmdAddUEnBer"
        Me.cmdAddUEnBer.Size = New System.Drawing.Size(75, 24)
        Me.cmdAddUEnBer.TabIndex = 2
        Me.cmdAddUEnBer.Text = "Erstellen"
        Me.cmdAddUEnBer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAddUEnBer.UseVisualStyleBackColor = True
        '
        'errPro
        '
        Me.errPro.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.errPro.ContainerControl = Me
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(386, 185)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(139, 24)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "Änderungen verwerfen"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSave.Location = New System.Drawing.Point(235, 185)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(145, 24)
        Me.cmdSave.TabIndex = 4
        Me.cmdSave.Text = "Änderungen Speichern"
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'dgUEnBer
        '
        Me.dgUEnBer.AllowUserToAddRows = False
        Me.dgUEnBer.AllowUserToDeleteRows = False
        Me.dgUEnBer.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.dgUEnBer.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgUEnBer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgUEnBer.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgUEnBer.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgUEnBer.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgUEnBer.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colEnID, Me.colUEnK, Me.colEnBerName, Me.colFlaeche, Me.colRH, Me.colAnName, Me.colAnAdresse, Me.colAnPLZ, Me.colAnOrt, Me.colCodeNR, Me.colJahr, Me.colFill})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Khaki
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgUEnBer.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgUEnBer.EnableHeadersVisualStyles = False
        Me.dgUEnBer.Location = New System.Drawing.Point(3, 52)
        Me.dgUEnBer.Name = "dgUEnBer"
        Me.dgUEnBer.RowHeadersVisible = False
        Me.dgUEnBer.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgUEnBer.Size = New System.Drawing.Size(522, 127)
        Me.dgUEnBer.TabIndex = 3
        '
        'colEnID
        '
        Me.colEnID.DataPropertyName = "UEnBereichID"
        Me.colEnID.HeaderText = "ID"
        Me.colEnID.Name = "colEnID"
        Me.colEnID.ReadOnly = True
        Me.colEnID.Width = 40
        '
        'colUEnK
        '
        Me.colUEnK.DataPropertyName = "UEnBereich_benennung_kurz"
        Me.colUEnK.HeaderText = "Benennung kurz"
        Me.colUEnK.Name = "colUEnK"
        Me.colUEnK.Width = 130
        '
        'colEnBerName
        '
        Me.colEnBerName.DataPropertyName = "UEnBereich_benennung"
        Me.colEnBerName.HeaderText = "Benennung"
        Me.colEnBerName.Name = "colEnBerName"
        Me.colEnBerName.Width = 270
        '
        'colFlaeche
        '
        Me.colFlaeche.DataPropertyName = "UEnBereich_beh_Flaeche"
        Me.colFlaeche.HeaderText = "Fläche"
        Me.colFlaeche.Name = "colFlaeche"
        '
        'colRH
        '
        Me.colRH.DataPropertyName = "UEnBereich_durchsch_RH"
        Me.colRH.HeaderText = "Durchschn. Raumhöhe"
        Me.colRH.Name = "colRH"
        Me.colRH.Width = 200
        '
        'colAnName
        '
        Me.colAnName.DataPropertyName = "Anschr_Name"
        Me.colAnName.HeaderText = "Name"
        Me.colAnName.Name = "colAnName"
        '
        'colAnAdresse
        '
        Me.colAnAdresse.DataPropertyName = "Anschr_Strasse"
        Me.colAnAdresse.HeaderText = "Strasse"
        Me.colAnAdresse.Name = "colAnAdresse"
        Me.colAnAdresse.Width = 220
        '
        'colAnPLZ
        '
        Me.colAnPLZ.DataPropertyName = "Anschr_PLZ"
        Me.colAnPLZ.HeaderText = "PLZ"
        Me.colAnPLZ.Name = "colAnPLZ"
        '
        'colAnOrt
        '
        Me.colAnOrt.DataPropertyName = "Anschr_Ort"
        Me.colAnOrt.HeaderText = "Ort"
        Me.colAnOrt.Name = "colAnOrt"
        '
        'colCodeNR
        '
        Me.colCodeNR.DataPropertyName = "CodeNR"
        Me.colCodeNR.HeaderText = "CodeNr."
        Me.colCodeNR.Name = "colCodeNR"
        '
        'colJahr
        '
        Me.colJahr.DataPropertyName = "Jahr"
        Me.colJahr.HeaderText = "Jahr"
        Me.colJahr.Name = "colJahr"
        '
        'colFill
        '
        Me.colFill.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colFill.HeaderText = ""
        Me.colFill.Name = "colFill"
        '
        'cmbEnber
        '
        Me.cmbEnber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbEnber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEnber.FormattingEnabled = True
        Me.cmbEnber.Location = New System.Drawing.Point(113, 64)
        Me.cmbEnber.MaxDropDownItems = 16
        Me.cmbEnber.Name = "cmbEnber"
        Me.cmbEnber.Size = New System.Drawing.Size(421, 21)
        Me.cmbEnber.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 15)
        Me.Label1.TabIndex = 95
        Me.Label1.Text = "Energiebereich"
        '
        'panAddUEnBer
        '
        Me.panAddUEnBer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panAddUEnBer.Controls.Add(Me.Label3)
        Me.panAddUEnBer.Controls.Add(Me.Label2)
        Me.panAddUEnBer.Controls.Add(Me.txtUEnBerId)
        Me.panAddUEnBer.Controls.Add(Me.txtUEnBerKurz)
        Me.panAddUEnBer.Controls.Add(Me.txtUEnBer)
        Me.panAddUEnBer.Controls.Add(Me.cmdAddUEnBer)
        Me.panAddUEnBer.Controls.Add(Me.dgUEnBer)
        Me.panAddUEnBer.Controls.Add(Me.cmdCancel)
        Me.panAddUEnBer.Controls.Add(Me.cmdSave)
        Me.panAddUEnBer.Controls.Add(Me.Label4)
        Me.panAddUEnBer.Location = New System.Drawing.Point(9, 85)
        Me.panAddUEnBer.Name = "panAddUEnBer"
        Me.panAddUEnBer.Size = New System.Drawing.Size(535, 211)
        Me.panAddUEnBer.TabIndex = 96
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(166, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 15)
        Me.Label3.TabIndex = 95
        Me.Label3.Text = "Benennung"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 15)
        Me.Label2.TabIndex = 95
        Me.Label2.Text = "ID"
        '
        'txtUEnBerId
        '
        Me.txtUEnBerId.Location = New System.Drawing.Point(3, 26)
        Me.txtUEnBerId.Name = "txtUEnBerId"
        Me.txtUEnBerId.Size = New System.Drawing.Size(53, 20)
        Me.txtUEnBerId.TabIndex = 0
        '
        'txtUEnBerKurz
        '
        Me.txtUEnBerKurz.Location = New System.Drawing.Point(62, 26)
        Me.txtUEnBerKurz.Name = "txtUEnBerKurz"
        Me.txtUEnBerKurz.Size = New System.Drawing.Size(101, 20)
        Me.txtUEnBerKurz.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(59, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 15)
        Me.Label4.TabIndex = 95
        Me.Label4.Text = "Benennung kurz"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "UEnBereich_benennung"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Benennung"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 270
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "EnBereich_benennung"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Benennung kurz"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 130
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "UEnBereich_beh_Flaeche"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Fläche"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 270
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "UEnBereich_durchsch_RH"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Durchschn. Raumhöhe"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Anschr_Name"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 200
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Anschr_Strasse"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Strasse"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Anschr_PLZ"
        Me.DataGridViewTextBoxColumn7.HeaderText = "PLZ"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 220
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "Anschr_Ort"
        Me.DataGridViewTextBoxColumn8.HeaderText = "Ort"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "CodeNR"
        Me.DataGridViewTextBoxColumn9.HeaderText = "CodeNr."
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "Jahr"
        Me.DataGridViewTextBoxColumn10.HeaderText = "Jahr"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "EnBereichID"
        Me.DataGridViewTextBoxColumn11.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Visible = False
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn12.HeaderText = ""
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'ucAddUEnBereich
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.panAddUEnBer)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbEnber)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label40)
        Me.MinimumSize = New System.Drawing.Size(548, 342)
        Me.Name = "ucAddUEnBereich"
        Me.Size = New System.Drawing.Size(548, 342)
        CType(Me.errPro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgUEnBer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panAddUEnBer.ResumeLayout(False)
        Me.panAddUEnBer.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtUEnBer As System.Windows.Forms.TextBox
    Friend WithEvents cmdAddUEnBer As System.Windows.Forms.Button
    Friend WithEvents errPro As System.Windows.Forms.ErrorProvider
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents dgUEnBer As TORTERIO.TORTERIO_DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbEnber As System.Windows.Forms.ComboBox
    Friend WithEvents panAddUEnBer As System.Windows.Forms.Panel
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtUEnBerId As System.Windows.Forms.TextBox
    Friend WithEvents colEnID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUEnK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEnBerName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFlaeche As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAnName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAnAdresse As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAnPLZ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAnOrt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCodeNR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colJahr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFill As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtUEnBerKurz As System.Windows.Forms.TextBox
End Class
