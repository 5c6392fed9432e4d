<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LiegAnVerkauf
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
		Me.Label53 = New System.Windows.Forms.Label()
		Me.tpanLiegAnVer = New System.Windows.Forms.TableLayoutPanel()
		Me.Panel5 = New System.Windows.Forms.Panel()
		Me.panLiegAnVerControls = New System.Windows.Forms.Panel()
		Me.cmdCancelAnVer = New System.Windows.Forms.Button()
		Me.cmdSaveAnVer = New System.Windows.Forms.Button()
		Me.cmdFinalizeAnVer = New System.Windows.Forms.Button()
		Me.Label32 = New System.Windows.Forms.Label()
		Me.Panel4 = New System.Windows.Forms.Panel()
		Me.txtAnmerkungVer = New System.Windows.Forms.TextBox()
		Me.Panel3 = New System.Windows.Forms.Panel()
		Me.Label30 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.txtVWert = New System.Windows.Forms.TextBox()
		Me.Label31 = New System.Windows.Forms.Label()
		Me.txtLiegIdAnVer = New System.Windows.Forms.TextBox()
		Me.txtWirEinAnVer = New System.Windows.Forms.TextBox()
		Me.txtFlaecheAnVer = New System.Windows.Forms.TextBox()
		Me.Label28 = New System.Windows.Forms.Label()
		Me.txtEZAnVer = New System.Windows.Forms.TextBox()
		Me.cmbAnVerArt = New System.Windows.Forms.ComboBox()
		Me.txtGerichtAnVer = New System.Windows.Forms.TextBox()
		Me.Label14 = New System.Windows.Forms.Label()
		Me.txtGrundbuchAnVer = New System.Windows.Forms.TextBox()
		Me.Label29 = New System.Windows.Forms.Label()
		Me.txtMappenNrAnVer = New System.Windows.Forms.TextBox()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.Label26 = New System.Windows.Forms.Label()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.txtVertragsNr = New System.Windows.Forms.TextBox()
		Me.Label27 = New System.Windows.Forms.Label()
		Me.cmbVertragsArt = New System.Windows.Forms.ComboBox()
		Me.Label15 = New System.Windows.Forms.Label()
		Me.txtDatum1Ver = New System.Windows.Forms.TextBox()
		Me.datPick1 = New System.Windows.Forms.DateTimePicker()
		Me.datPick2 = New System.Windows.Forms.DateTimePicker()
		Me.txtBAdresse3 = New System.Windows.Forms.TextBox()
		Me.Label24 = New System.Windows.Forms.Label()
		Me.Label23 = New System.Windows.Forms.Label()
		Me.datPick3 = New System.Windows.Forms.DateTimePicker()
		Me.Label25 = New System.Windows.Forms.Label()
		Me.txtDatum2Ver = New System.Windows.Forms.TextBox()
		Me.txtBName3 = New System.Windows.Forms.TextBox()
		Me.txtDatum3Ver = New System.Windows.Forms.TextBox()
		Me.Label16 = New System.Windows.Forms.Label()
		Me.Label17 = New System.Windows.Forms.Label()
		Me.Label21 = New System.Windows.Forms.Label()
		Me.Label20 = New System.Windows.Forms.Label()
		Me.txtBAdresse2 = New System.Windows.Forms.TextBox()
		Me.Label18 = New System.Windows.Forms.Label()
		Me.txtBName2 = New System.Windows.Forms.TextBox()
		Me.Label22 = New System.Windows.Forms.Label()
		Me.Label19 = New System.Windows.Forms.Label()
		Me.Label12 = New System.Windows.Forms.Label()
		Me.txtBName1 = New System.Windows.Forms.TextBox()
		Me.txtBAdresse1 = New System.Windows.Forms.TextBox()
		Me.Label13 = New System.Windows.Forms.Label()
		Me.txtGebuehren = New System.Windows.Forms.TextBox()
		Me.tpanLiegAnVer.SuspendLayout()
		Me.panLiegAnVerControls.SuspendLayout()
		Me.SuspendLayout()
		'
		'Label53
		'
		Me.Label53.AutoSize = True
		Me.Label53.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label53.Location = New System.Drawing.Point(3, 9)
		Me.Label53.Name = "Label53"
		Me.Label53.Size = New System.Drawing.Size(225, 18)
		Me.Label53.TabIndex = 49
		Me.Label53.Text = "Liegenschafts-An- und Verkauf"
		'
		'tpanLiegAnVer
		'
		Me.tpanLiegAnVer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tpanLiegAnVer.ColumnCount = 5
		Me.tpanLiegAnVer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 85.0!))
		Me.tpanLiegAnVer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
		Me.tpanLiegAnVer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
		Me.tpanLiegAnVer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
		Me.tpanLiegAnVer.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
		Me.tpanLiegAnVer.Controls.Add(Me.Panel5, 0, 2)
		Me.tpanLiegAnVer.Controls.Add(Me.panLiegAnVerControls, 0, 23)
		Me.tpanLiegAnVer.Controls.Add(Me.Label32, 0, 20)
		Me.tpanLiegAnVer.Controls.Add(Me.Panel4, 0, 13)
		Me.tpanLiegAnVer.Controls.Add(Me.txtAnmerkungVer, 2, 20)
		Me.tpanLiegAnVer.Controls.Add(Me.Panel3, 0, 9)
		Me.tpanLiegAnVer.Controls.Add(Me.Label30, 0, 19)
		Me.tpanLiegAnVer.Controls.Add(Me.Label1, 0, 0)
		Me.tpanLiegAnVer.Controls.Add(Me.Label6, 0, 1)
		Me.tpanLiegAnVer.Controls.Add(Me.txtVWert, 2, 18)
		Me.tpanLiegAnVer.Controls.Add(Me.Label31, 0, 18)
		Me.tpanLiegAnVer.Controls.Add(Me.txtLiegIdAnVer, 2, 0)
		Me.tpanLiegAnVer.Controls.Add(Me.txtWirEinAnVer, 2, 1)
		Me.tpanLiegAnVer.Controls.Add(Me.txtFlaecheAnVer, 2, 17)
		Me.tpanLiegAnVer.Controls.Add(Me.Label28, 0, 17)
		Me.tpanLiegAnVer.Controls.Add(Me.txtEZAnVer, 2, 16)
		Me.tpanLiegAnVer.Controls.Add(Me.cmbAnVerArt, 2, 3)
		Me.tpanLiegAnVer.Controls.Add(Me.txtGerichtAnVer, 2, 15)
		Me.tpanLiegAnVer.Controls.Add(Me.Label14, 0, 3)
		Me.tpanLiegAnVer.Controls.Add(Me.txtGrundbuchAnVer, 2, 14)
		Me.tpanLiegAnVer.Controls.Add(Me.Label29, 0, 16)
		Me.tpanLiegAnVer.Controls.Add(Me.txtMappenNrAnVer, 2, 4)
		Me.tpanLiegAnVer.Controls.Add(Me.Label10, 0, 4)
		Me.tpanLiegAnVer.Controls.Add(Me.Label26, 0, 15)
		Me.tpanLiegAnVer.Controls.Add(Me.Label11, 0, 5)
		Me.tpanLiegAnVer.Controls.Add(Me.txtVertragsNr, 2, 5)
		Me.tpanLiegAnVer.Controls.Add(Me.Label27, 0, 14)
		Me.tpanLiegAnVer.Controls.Add(Me.cmbVertragsArt, 4, 5)
		Me.tpanLiegAnVer.Controls.Add(Me.Label15, 3, 5)
		Me.tpanLiegAnVer.Controls.Add(Me.txtDatum1Ver, 2, 6)
		Me.tpanLiegAnVer.Controls.Add(Me.datPick1, 3, 6)
		Me.tpanLiegAnVer.Controls.Add(Me.datPick2, 3, 7)
		Me.tpanLiegAnVer.Controls.Add(Me.txtBAdresse3, 4, 12)
		Me.tpanLiegAnVer.Controls.Add(Me.Label24, 3, 12)
		Me.tpanLiegAnVer.Controls.Add(Me.Label23, 0, 12)
		Me.tpanLiegAnVer.Controls.Add(Me.datPick3, 3, 8)
		Me.tpanLiegAnVer.Controls.Add(Me.Label25, 1, 12)
		Me.tpanLiegAnVer.Controls.Add(Me.txtDatum2Ver, 2, 7)
		Me.tpanLiegAnVer.Controls.Add(Me.txtBName3, 2, 12)
		Me.tpanLiegAnVer.Controls.Add(Me.txtDatum3Ver, 2, 8)
		Me.tpanLiegAnVer.Controls.Add(Me.Label16, 0, 6)
		Me.tpanLiegAnVer.Controls.Add(Me.Label17, 0, 7)
		Me.tpanLiegAnVer.Controls.Add(Me.Label21, 3, 11)
		Me.tpanLiegAnVer.Controls.Add(Me.Label20, 0, 11)
		Me.tpanLiegAnVer.Controls.Add(Me.txtBAdresse2, 4, 11)
		Me.tpanLiegAnVer.Controls.Add(Me.Label18, 0, 8)
		Me.tpanLiegAnVer.Controls.Add(Me.txtBName2, 2, 11)
		Me.tpanLiegAnVer.Controls.Add(Me.Label22, 1, 11)
		Me.tpanLiegAnVer.Controls.Add(Me.Label19, 0, 10)
		Me.tpanLiegAnVer.Controls.Add(Me.Label12, 1, 10)
		Me.tpanLiegAnVer.Controls.Add(Me.txtBName1, 2, 10)
		Me.tpanLiegAnVer.Controls.Add(Me.txtBAdresse1, 4, 10)
		Me.tpanLiegAnVer.Controls.Add(Me.Label13, 3, 10)
		Me.tpanLiegAnVer.Controls.Add(Me.txtGebuehren, 2, 19)
		Me.tpanLiegAnVer.Location = New System.Drawing.Point(6, 30)
		Me.tpanLiegAnVer.Name = "tpanLiegAnVer"
		Me.tpanLiegAnVer.RowCount = 24
		Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
		Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
		Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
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
		Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
		Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
		Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
		Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
		Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
		Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
		Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
		Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
		Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
		Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 16.0!))
		Me.tpanLiegAnVer.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
		Me.tpanLiegAnVer.Size = New System.Drawing.Size(527, 509)
		Me.tpanLiegAnVer.TabIndex = 48
		'
		'Panel5
		'
		Me.Panel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Panel5.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
		Me.tpanLiegAnVer.SetColumnSpan(Me.Panel5, 5)
		Me.Panel5.Location = New System.Drawing.Point(3, 49)
		Me.Panel5.Name = "Panel5"
		Me.Panel5.Size = New System.Drawing.Size(521, 3)
		Me.Panel5.TabIndex = 16
		'
		'panLiegAnVerControls
		'
		Me.panLiegAnVerControls.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tpanLiegAnVer.SetColumnSpan(Me.panLiegAnVerControls, 5)
		Me.panLiegAnVerControls.Controls.Add(Me.cmdCancelAnVer)
		Me.panLiegAnVerControls.Controls.Add(Me.cmdSaveAnVer)
		Me.panLiegAnVerControls.Controls.Add(Me.cmdFinalizeAnVer)
		Me.panLiegAnVerControls.Location = New System.Drawing.Point(201, 479)
		Me.panLiegAnVerControls.Name = "panLiegAnVerControls"
		Me.panLiegAnVerControls.Size = New System.Drawing.Size(323, 26)
		Me.panLiegAnVerControls.TabIndex = 7
		'
		'cmdCancelAnVer
		'
		Me.cmdCancelAnVer.CausesValidation = False
		Me.cmdCancelAnVer.Location = New System.Drawing.Point(192, 0)
		Me.cmdCancelAnVer.Name = "cmdCancelAnVer"
		Me.cmdCancelAnVer.Size = New System.Drawing.Size(131, 24)
		Me.cmdCancelAnVer.TabIndex = 5
		Me.cmdCancelAnVer.Text = "Bearbeitung abbrechen"
		Me.cmdCancelAnVer.UseVisualStyleBackColor = True
		'
		'cmdSaveAnVer
		'
		Me.cmdSaveAnVer.CausesValidation = False
		Me.cmdSaveAnVer.Location = New System.Drawing.Point(103, 0)
		Me.cmdSaveAnVer.Name = "cmdSaveAnVer"
		Me.cmdSaveAnVer.Size = New System.Drawing.Size(83, 24)
		Me.cmdSaveAnVer.TabIndex = 3
		Me.cmdSaveAnVer.Text = "Speichern"
		Me.cmdSaveAnVer.UseVisualStyleBackColor = True
		'
		'cmdFinalizeAnVer
		'
		Me.cmdFinalizeAnVer.CausesValidation = False
		Me.cmdFinalizeAnVer.Location = New System.Drawing.Point(14, 0)
		Me.cmdFinalizeAnVer.Name = "cmdFinalizeAnVer"
		Me.cmdFinalizeAnVer.Size = New System.Drawing.Size(83, 24)
		Me.cmdFinalizeAnVer.TabIndex = 4
		Me.cmdFinalizeAnVer.Text = "Abschließen"
		Me.cmdFinalizeAnVer.UseVisualStyleBackColor = True
		'
		'Label32
		'
		Me.Label32.AutoSize = True
		Me.Label32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label32.Location = New System.Drawing.Point(3, 441)
		Me.Label32.Margin = New System.Windows.Forms.Padding(3, 20, 3, 0)
		Me.Label32.Name = "Label32"
		Me.tpanLiegAnVer.SetRowSpan(Me.Label32, 3)
		Me.Label32.Size = New System.Drawing.Size(70, 15)
		Me.Label32.TabIndex = 46
		Me.Label32.Text = "Anmerkung"
		'
		'Panel4
		'
		Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Panel4.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
		Me.tpanLiegAnVer.SetColumnSpan(Me.Panel4, 5)
		Me.Panel4.Location = New System.Drawing.Point(3, 276)
		Me.Panel4.Name = "Panel4"
		Me.Panel4.Size = New System.Drawing.Size(521, 3)
		Me.Panel4.TabIndex = 15
		'
		'txtAnmerkungVer
		'
		Me.txtAnmerkungVer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tpanLiegAnVer.SetColumnSpan(Me.txtAnmerkungVer, 3)
		Me.txtAnmerkungVer.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.txtAnmerkungVer.Location = New System.Drawing.Point(148, 424)
		Me.txtAnmerkungVer.Multiline = True
		Me.txtAnmerkungVer.Name = "txtAnmerkungVer"
		Me.tpanLiegAnVer.SetRowSpan(Me.txtAnmerkungVer, 3)
		Me.txtAnmerkungVer.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtAnmerkungVer.Size = New System.Drawing.Size(376, 49)
		Me.txtAnmerkungVer.TabIndex = 45
		'
		'Panel3
		'
		Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Panel3.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
		Me.tpanLiegAnVer.SetColumnSpan(Me.Panel3, 5)
		Me.Panel3.Location = New System.Drawing.Point(3, 197)
		Me.Panel3.Name = "Panel3"
		Me.Panel3.Size = New System.Drawing.Size(521, 3)
		Me.Panel3.TabIndex = 15
		'
		'Label30
		'
		Me.Label30.AutoSize = True
		Me.tpanLiegAnVer.SetColumnSpan(Me.Label30, 2)
		Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label30.Location = New System.Drawing.Point(3, 401)
		Me.Label30.Margin = New System.Windows.Forms.Padding(3)
		Me.Label30.Name = "Label30"
		Me.Label30.Size = New System.Drawing.Size(85, 15)
		Me.Label30.TabIndex = 44
		Me.Label30.Text = "Gebühren in €"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.tpanLiegAnVer.SetColumnSpan(Me.Label1, 2)
		Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.Location = New System.Drawing.Point(3, 3)
		Me.Label1.Margin = New System.Windows.Forms.Padding(3)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(101, 15)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "Liegenschafts-ID"
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.tpanLiegAnVer.SetColumnSpan(Me.Label6, 2)
		Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.Location = New System.Drawing.Point(3, 26)
		Me.Label6.Margin = New System.Windows.Forms.Padding(3)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(105, 15)
		Me.Label6.TabIndex = 3
		Me.Label6.Text = "Wirtschaftseinheit"
		'
		'txtVWert
		'
		Me.txtVWert.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tpanLiegAnVer.SetColumnSpan(Me.txtVWert, 2)
		Me.txtVWert.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.txtVWert.Location = New System.Drawing.Point(147, 377)
		Me.txtVWert.Margin = New System.Windows.Forms.Padding(2)
		Me.txtVWert.Name = "txtVWert"
		Me.txtVWert.Size = New System.Drawing.Size(196, 21)
		Me.txtVWert.TabIndex = 41
		'
		'Label31
		'
		Me.Label31.AutoSize = True
		Me.tpanLiegAnVer.SetColumnSpan(Me.Label31, 2)
		Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label31.Location = New System.Drawing.Point(3, 378)
		Me.Label31.Margin = New System.Windows.Forms.Padding(3)
		Me.Label31.Name = "Label31"
		Me.Label31.Size = New System.Drawing.Size(135, 15)
		Me.Label31.TabIndex = 42
		Me.Label31.Text = "Kauf/Verkaufs-Wert in €"
		'
		'txtLiegIdAnVer
		'
		Me.txtLiegIdAnVer.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
		Me.txtLiegIdAnVer.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.txtLiegIdAnVer.Location = New System.Drawing.Point(147, 2)
		Me.txtLiegIdAnVer.Margin = New System.Windows.Forms.Padding(2)
		Me.txtLiegIdAnVer.Name = "txtLiegIdAnVer"
		Me.txtLiegIdAnVer.ReadOnly = True
		Me.txtLiegIdAnVer.Size = New System.Drawing.Size(103, 21)
		Me.txtLiegIdAnVer.TabIndex = 0
		'
		'txtWirEinAnVer
		'
		Me.txtWirEinAnVer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtWirEinAnVer.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
		Me.tpanLiegAnVer.SetColumnSpan(Me.txtWirEinAnVer, 2)
		Me.txtWirEinAnVer.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.txtWirEinAnVer.Location = New System.Drawing.Point(147, 25)
		Me.txtWirEinAnVer.Margin = New System.Windows.Forms.Padding(2)
		Me.txtWirEinAnVer.Name = "txtWirEinAnVer"
		Me.txtWirEinAnVer.ReadOnly = True
		Me.txtWirEinAnVer.Size = New System.Drawing.Size(196, 21)
		Me.txtWirEinAnVer.TabIndex = 2
		'
		'txtFlaecheAnVer
		'
		Me.txtFlaecheAnVer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tpanLiegAnVer.SetColumnSpan(Me.txtFlaecheAnVer, 2)
		Me.txtFlaecheAnVer.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.txtFlaecheAnVer.Location = New System.Drawing.Point(147, 354)
		Me.txtFlaecheAnVer.Margin = New System.Windows.Forms.Padding(2)
		Me.txtFlaecheAnVer.Name = "txtFlaecheAnVer"
		Me.txtFlaecheAnVer.Size = New System.Drawing.Size(196, 21)
		Me.txtFlaecheAnVer.TabIndex = 39
		'
		'Label28
		'
		Me.Label28.AutoSize = True
		Me.tpanLiegAnVer.SetColumnSpan(Me.Label28, 2)
		Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label28.Location = New System.Drawing.Point(3, 355)
		Me.Label28.Margin = New System.Windows.Forms.Padding(3)
		Me.Label28.Name = "Label28"
		Me.Label28.Size = New System.Drawing.Size(78, 15)
		Me.Label28.TabIndex = 40
		Me.Label28.Text = "Fläche in m2"
		'
		'txtEZAnVer
		'
		Me.txtEZAnVer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tpanLiegAnVer.SetColumnSpan(Me.txtEZAnVer, 2)
		Me.txtEZAnVer.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.txtEZAnVer.Location = New System.Drawing.Point(147, 331)
		Me.txtEZAnVer.Margin = New System.Windows.Forms.Padding(2)
		Me.txtEZAnVer.Name = "txtEZAnVer"
		Me.txtEZAnVer.Size = New System.Drawing.Size(196, 21)
		Me.txtEZAnVer.TabIndex = 37
		'
		'cmbAnVerArt
		'
		Me.cmbAnVerArt.FormattingEnabled = True
		Me.cmbAnVerArt.Location = New System.Drawing.Point(147, 58)
		Me.cmbAnVerArt.Margin = New System.Windows.Forms.Padding(2)
		Me.cmbAnVerArt.Name = "cmbAnVerArt"
		Me.cmbAnVerArt.Size = New System.Drawing.Size(103, 21)
		Me.cmbAnVerArt.TabIndex = 12
		'
		'txtGerichtAnVer
		'
		Me.txtGerichtAnVer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tpanLiegAnVer.SetColumnSpan(Me.txtGerichtAnVer, 2)
		Me.txtGerichtAnVer.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.txtGerichtAnVer.Location = New System.Drawing.Point(147, 308)
		Me.txtGerichtAnVer.Margin = New System.Windows.Forms.Padding(2)
		Me.txtGerichtAnVer.Name = "txtGerichtAnVer"
		Me.txtGerichtAnVer.Size = New System.Drawing.Size(196, 21)
		Me.txtGerichtAnVer.TabIndex = 35
		'
		'Label14
		'
		Me.Label14.AutoSize = True
		Me.tpanLiegAnVer.SetColumnSpan(Me.Label14, 2)
		Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.Location = New System.Drawing.Point(3, 59)
		Me.Label14.Margin = New System.Windows.Forms.Padding(3)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(21, 15)
		Me.Label14.TabIndex = 13
		Me.Label14.Text = "Art"
		'
		'txtGrundbuchAnVer
		'
		Me.txtGrundbuchAnVer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tpanLiegAnVer.SetColumnSpan(Me.txtGrundbuchAnVer, 2)
		Me.txtGrundbuchAnVer.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.txtGrundbuchAnVer.Location = New System.Drawing.Point(147, 285)
		Me.txtGrundbuchAnVer.Margin = New System.Windows.Forms.Padding(2)
		Me.txtGrundbuchAnVer.Name = "txtGrundbuchAnVer"
		Me.txtGrundbuchAnVer.Size = New System.Drawing.Size(196, 21)
		Me.txtGrundbuchAnVer.TabIndex = 33
		'
		'Label29
		'
		Me.Label29.AutoSize = True
		Me.tpanLiegAnVer.SetColumnSpan(Me.Label29, 2)
		Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label29.Location = New System.Drawing.Point(3, 332)
		Me.Label29.Margin = New System.Windows.Forms.Padding(3)
		Me.Label29.Name = "Label29"
		Me.Label29.Size = New System.Drawing.Size(71, 15)
		Me.Label29.TabIndex = 38
		Me.Label29.Text = "Einlagezahl"
		'
		'txtMappenNrAnVer
		'
		Me.txtMappenNrAnVer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtMappenNrAnVer.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.txtMappenNrAnVer.Location = New System.Drawing.Point(147, 81)
		Me.txtMappenNrAnVer.Margin = New System.Windows.Forms.Padding(2)
		Me.txtMappenNrAnVer.Name = "txtMappenNrAnVer"
		Me.txtMappenNrAnVer.Size = New System.Drawing.Size(116, 21)
		Me.txtMappenNrAnVer.TabIndex = 4
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.tpanLiegAnVer.SetColumnSpan(Me.Label10, 2)
		Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.Location = New System.Drawing.Point(3, 82)
		Me.Label10.Margin = New System.Windows.Forms.Padding(3)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(68, 15)
		Me.Label10.TabIndex = 5
		Me.Label10.Text = "Mappen-Nr"
		'
		'Label26
		'
		Me.Label26.AutoSize = True
		Me.tpanLiegAnVer.SetColumnSpan(Me.Label26, 2)
		Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label26.Location = New System.Drawing.Point(3, 309)
		Me.Label26.Margin = New System.Windows.Forms.Padding(3)
		Me.Label26.Name = "Label26"
		Me.Label26.Size = New System.Drawing.Size(84, 15)
		Me.Label26.TabIndex = 36
		Me.Label26.Text = "Bezirksgericht"
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.tpanLiegAnVer.SetColumnSpan(Me.Label11, 2)
		Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.Location = New System.Drawing.Point(3, 105)
		Me.Label11.Margin = New System.Windows.Forms.Padding(3)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(70, 15)
		Me.Label11.TabIndex = 7
		Me.Label11.Text = "Vertrags-Nr"
		'
		'txtVertragsNr
		'
		Me.txtVertragsNr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtVertragsNr.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.txtVertragsNr.Location = New System.Drawing.Point(147, 104)
		Me.txtVertragsNr.Margin = New System.Windows.Forms.Padding(2)
		Me.txtVertragsNr.Name = "txtVertragsNr"
		Me.txtVertragsNr.Size = New System.Drawing.Size(116, 21)
		Me.txtVertragsNr.TabIndex = 6
		'
		'Label27
		'
		Me.Label27.AutoSize = True
		Me.tpanLiegAnVer.SetColumnSpan(Me.Label27, 2)
		Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label27.Location = New System.Drawing.Point(3, 286)
		Me.Label27.Margin = New System.Windows.Forms.Padding(3)
		Me.Label27.Name = "Label27"
		Me.Label27.Size = New System.Drawing.Size(68, 15)
		Me.Label27.TabIndex = 34
		Me.Label27.Text = "Grundbuch"
		'
		'cmbVertragsArt
		'
		Me.cmbVertragsArt.FormattingEnabled = True
		Me.cmbVertragsArt.Location = New System.Drawing.Point(347, 104)
		Me.cmbVertragsArt.Margin = New System.Windows.Forms.Padding(2)
		Me.cmbVertragsArt.Name = "cmbVertragsArt"
		Me.cmbVertragsArt.Size = New System.Drawing.Size(154, 21)
		Me.cmbVertragsArt.TabIndex = 14
		'
		'Label15
		'
		Me.Label15.AutoSize = True
		Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.Location = New System.Drawing.Point(268, 105)
		Me.Label15.Margin = New System.Windows.Forms.Padding(3)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(71, 15)
		Me.Label15.TabIndex = 15
		Me.Label15.Text = "Vertrags-Art"
		'
		'txtDatum1Ver
		'
		Me.txtDatum1Ver.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtDatum1Ver.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
		Me.txtDatum1Ver.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.txtDatum1Ver.Location = New System.Drawing.Point(147, 127)
		Me.txtDatum1Ver.Margin = New System.Windows.Forms.Padding(2, 2, 0, 2)
		Me.txtDatum1Ver.Name = "txtDatum1Ver"
		Me.txtDatum1Ver.ReadOnly = True
		Me.txtDatum1Ver.Size = New System.Drawing.Size(118, 21)
		Me.txtDatum1Ver.TabIndex = 4
		'
		'datPick1
		'
		Me.datPick1.CalendarFont = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.datPick1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.datPick1.Location = New System.Drawing.Point(265, 127)
		Me.datPick1.Margin = New System.Windows.Forms.Padding(0, 2, 2, 2)
		Me.datPick1.Name = "datPick1"
		Me.datPick1.Size = New System.Drawing.Size(22, 21)
		Me.datPick1.TabIndex = 16
		'
		'datPick2
		'
		Me.datPick2.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.datPick2.Location = New System.Drawing.Point(265, 150)
		Me.datPick2.Margin = New System.Windows.Forms.Padding(0, 2, 2, 2)
		Me.datPick2.Name = "datPick2"
		Me.datPick2.Size = New System.Drawing.Size(22, 21)
		Me.datPick2.TabIndex = 17
		'
		'txtBAdresse3
		'
		Me.txtBAdresse3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtBAdresse3.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.txtBAdresse3.Location = New System.Drawing.Point(347, 252)
		Me.txtBAdresse3.Margin = New System.Windows.Forms.Padding(2)
		Me.txtBAdresse3.Name = "txtBAdresse3"
		Me.txtBAdresse3.Size = New System.Drawing.Size(178, 21)
		Me.txtBAdresse3.TabIndex = 30
		'
		'Label24
		'
		Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label24.AutoSize = True
		Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label24.Location = New System.Drawing.Point(289, 253)
		Me.Label24.Margin = New System.Windows.Forms.Padding(3)
		Me.Label24.Name = "Label24"
		Me.Label24.Size = New System.Drawing.Size(53, 15)
		Me.Label24.TabIndex = 31
		Me.Label24.Text = "Adresse"
		'
		'Label23
		'
		Me.Label23.AutoSize = True
		Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label23.Location = New System.Drawing.Point(3, 253)
		Me.Label23.Margin = New System.Windows.Forms.Padding(3)
		Me.Label23.Name = "Label23"
		Me.Label23.Size = New System.Drawing.Size(75, 15)
		Me.Label23.TabIndex = 32
		Me.Label23.Text = "3. Beteiligter"
		'
		'datPick3
		'
		Me.datPick3.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.datPick3.Location = New System.Drawing.Point(265, 173)
		Me.datPick3.Margin = New System.Windows.Forms.Padding(0, 2, 2, 2)
		Me.datPick3.Name = "datPick3"
		Me.datPick3.Size = New System.Drawing.Size(22, 21)
		Me.datPick3.TabIndex = 18
		'
		'Label25
		'
		Me.Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label25.AutoSize = True
		Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label25.Location = New System.Drawing.Point(101, 253)
		Me.Label25.Margin = New System.Windows.Forms.Padding(3)
		Me.Label25.Name = "Label25"
		Me.Label25.Size = New System.Drawing.Size(41, 15)
		Me.Label25.TabIndex = 29
		Me.Label25.Text = "Name"
		'
		'txtDatum2Ver
		'
		Me.txtDatum2Ver.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtDatum2Ver.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
		Me.txtDatum2Ver.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.txtDatum2Ver.Location = New System.Drawing.Point(147, 150)
		Me.txtDatum2Ver.Margin = New System.Windows.Forms.Padding(2, 2, 0, 2)
		Me.txtDatum2Ver.Name = "txtDatum2Ver"
		Me.txtDatum2Ver.ReadOnly = True
		Me.txtDatum2Ver.Size = New System.Drawing.Size(118, 21)
		Me.txtDatum2Ver.TabIndex = 6
		'
		'txtBName3
		'
		Me.txtBName3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtBName3.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.txtBName3.Location = New System.Drawing.Point(147, 252)
		Me.txtBName3.Margin = New System.Windows.Forms.Padding(2)
		Me.txtBName3.Name = "txtBName3"
		Me.txtBName3.Size = New System.Drawing.Size(116, 21)
		Me.txtBName3.TabIndex = 28
		'
		'txtDatum3Ver
		'
		Me.txtDatum3Ver.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtDatum3Ver.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
		Me.txtDatum3Ver.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.txtDatum3Ver.Location = New System.Drawing.Point(147, 173)
		Me.txtDatum3Ver.Margin = New System.Windows.Forms.Padding(2, 2, 0, 2)
		Me.txtDatum3Ver.Name = "txtDatum3Ver"
		Me.txtDatum3Ver.ReadOnly = True
		Me.txtDatum3Ver.Size = New System.Drawing.Size(118, 21)
		Me.txtDatum3Ver.TabIndex = 47
		'
		'Label16
		'
		Me.Label16.AutoSize = True
		Me.tpanLiegAnVer.SetColumnSpan(Me.Label16, 2)
		Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.Location = New System.Drawing.Point(3, 128)
		Me.Label16.Margin = New System.Windows.Forms.Padding(3)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(54, 15)
		Me.Label16.TabIndex = 19
		Me.Label16.Text = "Datum 1"
		'
		'Label17
		'
		Me.Label17.AutoSize = True
		Me.tpanLiegAnVer.SetColumnSpan(Me.Label17, 2)
		Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.Location = New System.Drawing.Point(3, 151)
		Me.Label17.Margin = New System.Windows.Forms.Padding(3)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(54, 15)
		Me.Label17.TabIndex = 20
		Me.Label17.Text = "Datum 2"
		'
		'Label21
		'
		Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label21.AutoSize = True
		Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label21.Location = New System.Drawing.Point(289, 230)
		Me.Label21.Margin = New System.Windows.Forms.Padding(3)
		Me.Label21.Name = "Label21"
		Me.Label21.Size = New System.Drawing.Size(53, 15)
		Me.Label21.TabIndex = 26
		Me.Label21.Text = "Adresse"
		'
		'Label20
		'
		Me.Label20.AutoSize = True
		Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.Location = New System.Drawing.Point(3, 230)
		Me.Label20.Margin = New System.Windows.Forms.Padding(3)
		Me.Label20.Name = "Label20"
		Me.Label20.Size = New System.Drawing.Size(75, 15)
		Me.Label20.TabIndex = 27
		Me.Label20.Text = "2. Beteiligter"
		'
		'txtBAdresse2
		'
		Me.txtBAdresse2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtBAdresse2.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.txtBAdresse2.Location = New System.Drawing.Point(347, 229)
		Me.txtBAdresse2.Margin = New System.Windows.Forms.Padding(2)
		Me.txtBAdresse2.Name = "txtBAdresse2"
		Me.txtBAdresse2.Size = New System.Drawing.Size(178, 21)
		Me.txtBAdresse2.TabIndex = 25
		'
		'Label18
		'
		Me.Label18.AutoSize = True
		Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.Location = New System.Drawing.Point(3, 171)
		Me.Label18.Name = "Label18"
		Me.Label18.Size = New System.Drawing.Size(54, 15)
		Me.Label18.TabIndex = 21
		Me.Label18.Text = "Datum 3"
		'
		'txtBName2
		'
		Me.txtBName2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtBName2.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.txtBName2.Location = New System.Drawing.Point(147, 229)
		Me.txtBName2.Margin = New System.Windows.Forms.Padding(2)
		Me.txtBName2.Name = "txtBName2"
		Me.txtBName2.Size = New System.Drawing.Size(116, 21)
		Me.txtBName2.TabIndex = 23
		'
		'Label22
		'
		Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label22.AutoSize = True
		Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label22.Location = New System.Drawing.Point(101, 230)
		Me.Label22.Margin = New System.Windows.Forms.Padding(3)
		Me.Label22.Name = "Label22"
		Me.Label22.Size = New System.Drawing.Size(41, 15)
		Me.Label22.TabIndex = 24
		Me.Label22.Text = "Name"
		'
		'Label19
		'
		Me.Label19.AutoSize = True
		Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.Location = New System.Drawing.Point(3, 207)
		Me.Label19.Margin = New System.Windows.Forms.Padding(3)
		Me.Label19.Name = "Label19"
		Me.Label19.Size = New System.Drawing.Size(75, 15)
		Me.Label19.TabIndex = 22
		Me.Label19.Text = "1. Beteiligter"
		'
		'Label12
		'
		Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label12.AutoSize = True
		Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.Location = New System.Drawing.Point(101, 207)
		Me.Label12.Margin = New System.Windows.Forms.Padding(3)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(41, 15)
		Me.Label12.TabIndex = 9
		Me.Label12.Text = "Name"
		'
		'txtBName1
		'
		Me.txtBName1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtBName1.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.txtBName1.Location = New System.Drawing.Point(147, 206)
		Me.txtBName1.Margin = New System.Windows.Forms.Padding(2)
		Me.txtBName1.Name = "txtBName1"
		Me.txtBName1.Size = New System.Drawing.Size(116, 21)
		Me.txtBName1.TabIndex = 8
		'
		'txtBAdresse1
		'
		Me.txtBAdresse1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtBAdresse1.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.txtBAdresse1.Location = New System.Drawing.Point(347, 206)
		Me.txtBAdresse1.Margin = New System.Windows.Forms.Padding(2)
		Me.txtBAdresse1.Name = "txtBAdresse1"
		Me.txtBAdresse1.Size = New System.Drawing.Size(178, 21)
		Me.txtBAdresse1.TabIndex = 10
		'
		'Label13
		'
		Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label13.AutoSize = True
		Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.Location = New System.Drawing.Point(289, 207)
		Me.Label13.Margin = New System.Windows.Forms.Padding(3)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(53, 15)
		Me.Label13.TabIndex = 11
		Me.Label13.Text = "Adresse"
		'
		'txtGebuehren
		'
		Me.txtGebuehren.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tpanLiegAnVer.SetColumnSpan(Me.txtGebuehren, 2)
		Me.txtGebuehren.Font = New System.Drawing.Font("Arial", 9.0!)
		Me.txtGebuehren.Location = New System.Drawing.Point(147, 400)
		Me.txtGebuehren.Margin = New System.Windows.Forms.Padding(2)
		Me.txtGebuehren.Name = "txtGebuehren"
		Me.txtGebuehren.Size = New System.Drawing.Size(196, 21)
		Me.txtGebuehren.TabIndex = 43
		'
		'LiegAnVerkauf
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.AutoScroll = True
		Me.AutoScrollMargin = New System.Drawing.Size(0, 10)
		Me.Controls.Add(Me.tpanLiegAnVer)
		Me.Controls.Add(Me.Label53)
		Me.Name = "LiegAnVerkauf"
		Me.Size = New System.Drawing.Size(536, 556)
		Me.tpanLiegAnVer.ResumeLayout(False)
		Me.tpanLiegAnVer.PerformLayout()
		Me.panLiegAnVerControls.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents tpanLiegAnVer As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents panLiegAnVerControls As System.Windows.Forms.Panel
    Friend WithEvents cmdCancelAnVer As System.Windows.Forms.Button
    Friend WithEvents cmdSaveAnVer As System.Windows.Forms.Button
    Friend WithEvents cmdFinalizeAnVer As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtAnmerkungVer As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtVWert As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtLiegIdAnVer As System.Windows.Forms.TextBox
    Friend WithEvents txtWirEinAnVer As System.Windows.Forms.TextBox
    Friend WithEvents txtFlaecheAnVer As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtEZAnVer As System.Windows.Forms.TextBox
    Friend WithEvents cmbAnVerArt As System.Windows.Forms.ComboBox
    Friend WithEvents txtGerichtAnVer As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtGrundbuchAnVer As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtMappenNrAnVer As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtVertragsNr As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cmbVertragsArt As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtDatum1Ver As System.Windows.Forms.TextBox
    Friend WithEvents datPick1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents datPick2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtBAdresse3 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents datPick3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtDatum2Ver As System.Windows.Forms.TextBox
    Friend WithEvents txtBName3 As System.Windows.Forms.TextBox
    Friend WithEvents txtDatum3Ver As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtBAdresse2 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtBName2 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtBName1 As System.Windows.Forms.TextBox
    Friend WithEvents txtBAdresse1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtGebuehren As System.Windows.Forms.TextBox

End Class
