<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EnBereiche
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.txtBennenung = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbUEnBer = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtBennenungKurz = New System.Windows.Forms.TextBox()
        Me.txtFlaeche = New System.Windows.Forms.TextBox()
        Me.txtRH = New System.Windows.Forms.TextBox()
        Me.txtAnschrift = New System.Windows.Forms.TextBox()
        Me.txtStrasse = New System.Windows.Forms.TextBox()
        Me.txtPLZOrt = New System.Windows.Forms.TextBox()
        Me.lnklblOpen = New System.Windows.Forms.LinkLabel()
        Me.lnklblUE = New System.Windows.Forms.LinkLabel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 136.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 139.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel12, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBennenung, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.cmbUEnBer, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtBennenungKurz, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtFlaeche, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtRH, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtAnschrift, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.txtStrasse, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.txtPLZOrt, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.lnklblOpen, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lnklblUE, 1, 8)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 49)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 10
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(529, 212)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel12
        '
        Me.Panel12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel12.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel12, 4)
        Me.Panel12.Location = New System.Drawing.Point(3, 26)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(523, 3)
        Me.Panel12.TabIndex = 58
        '
        'txtBennenung
        '
        Me.txtBennenung.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.TableLayoutPanel1.SetColumnSpan(Me.txtBennenung, 2)
        Me.txtBennenung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBennenung.Location = New System.Drawing.Point(137, 34)
        Me.txtBennenung.Margin = New System.Windows.Forms.Padding(1)
        Me.txtBennenung.Name = "txtBennenung"
        Me.txtBennenung.ReadOnly = True
        Me.txtBennenung.Size = New System.Drawing.Size(262, 21)
        Me.txtBennenung.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 151)
        Me.Label8.Margin = New System.Windows.Forms.Padding(3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 15)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "PLZ / Ort"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 128)
        Me.Label7.Margin = New System.Windows.Forms.Padding(3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 15)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Straße"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 105)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(91, 15)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Anschrift Name"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(266, 82)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(133, 15)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "durchschn. Raumhöhe"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 82)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 15)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Fläche"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 59)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Bennenung kurz"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 36)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Bennenung"
        '
        'cmbUEnBer
        '
        Me.cmbUEnBer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.cmbUEnBer, 2)
        Me.cmbUEnBer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUEnBer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUEnBer.FormattingEnabled = True
        Me.cmbUEnBer.Location = New System.Drawing.Point(137, 1)
        Me.cmbUEnBer.Margin = New System.Windows.Forms.Padding(1)
        Me.cmbUEnBer.Name = "cmbUEnBer"
        Me.cmbUEnBer.Size = New System.Drawing.Size(264, 23)
        Me.cmbUEnBer.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Unterenergiebereich"
        '
        'txtBennenungKurz
        '
        Me.txtBennenungKurz.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.TableLayoutPanel1.SetColumnSpan(Me.txtBennenungKurz, 2)
        Me.txtBennenungKurz.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBennenungKurz.Location = New System.Drawing.Point(137, 57)
        Me.txtBennenungKurz.Margin = New System.Windows.Forms.Padding(1)
        Me.txtBennenungKurz.Name = "txtBennenungKurz"
        Me.txtBennenungKurz.ReadOnly = True
        Me.txtBennenungKurz.Size = New System.Drawing.Size(86, 21)
        Me.txtBennenungKurz.TabIndex = 1
        '
        'txtFlaeche
        '
        Me.txtFlaeche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFlaeche.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtFlaeche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFlaeche.Location = New System.Drawing.Point(137, 80)
        Me.txtFlaeche.Margin = New System.Windows.Forms.Padding(1)
        Me.txtFlaeche.Name = "txtFlaeche"
        Me.txtFlaeche.ReadOnly = True
        Me.txtFlaeche.Size = New System.Drawing.Size(125, 21)
        Me.txtFlaeche.TabIndex = 1
        '
        'txtRH
        '
        Me.txtRH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRH.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.txtRH.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRH.Location = New System.Drawing.Point(403, 80)
        Me.txtRH.Margin = New System.Windows.Forms.Padding(1)
        Me.txtRH.Name = "txtRH"
        Me.txtRH.ReadOnly = True
        Me.txtRH.Size = New System.Drawing.Size(125, 21)
        Me.txtRH.TabIndex = 1
        '
        'txtAnschrift
        '
        Me.txtAnschrift.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAnschrift.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.TableLayoutPanel1.SetColumnSpan(Me.txtAnschrift, 2)
        Me.txtAnschrift.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnschrift.Location = New System.Drawing.Point(137, 103)
        Me.txtAnschrift.Margin = New System.Windows.Forms.Padding(1)
        Me.txtAnschrift.Name = "txtAnschrift"
        Me.txtAnschrift.ReadOnly = True
        Me.txtAnschrift.Size = New System.Drawing.Size(264, 21)
        Me.txtAnschrift.TabIndex = 1
        '
        'txtStrasse
        '
        Me.txtStrasse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtStrasse.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.TableLayoutPanel1.SetColumnSpan(Me.txtStrasse, 2)
        Me.txtStrasse.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStrasse.Location = New System.Drawing.Point(137, 126)
        Me.txtStrasse.Margin = New System.Windows.Forms.Padding(1)
        Me.txtStrasse.Name = "txtStrasse"
        Me.txtStrasse.ReadOnly = True
        Me.txtStrasse.Size = New System.Drawing.Size(264, 21)
        Me.txtStrasse.TabIndex = 1
        '
        'txtPLZOrt
        '
        Me.txtPLZOrt.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.InfoColor
        Me.TableLayoutPanel1.SetColumnSpan(Me.txtPLZOrt, 2)
        Me.txtPLZOrt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPLZOrt.Location = New System.Drawing.Point(137, 149)
        Me.txtPLZOrt.Margin = New System.Windows.Forms.Padding(1)
        Me.txtPLZOrt.Name = "txtPLZOrt"
        Me.txtPLZOrt.ReadOnly = True
        Me.txtPLZOrt.Size = New System.Drawing.Size(177, 21)
        Me.txtPLZOrt.TabIndex = 1
        '
        'lnklblOpen
        '
        Me.lnklblOpen.AutoSize = True
        Me.lnklblOpen.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblOpen.Location = New System.Drawing.Point(405, 5)
        Me.lnklblOpen.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.lnklblOpen.Name = "lnklblOpen"
        Me.lnklblOpen.Size = New System.Drawing.Size(43, 15)
        Me.lnklblOpen.TabIndex = 59
        Me.lnklblOpen.TabStop = True
        Me.lnklblOpen.Text = "Öffnen"
        Me.lnklblOpen.UseMnemonic = False
        '
        'lnklblUE
        '
        Me.lnklblUE.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.lnklblUE, 2)
        Me.lnklblUE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblUE.Location = New System.Drawing.Point(139, 176)
        Me.lnklblUE.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.lnklblUE.Name = "lnklblUE"
        Me.lnklblUE.Size = New System.Drawing.Size(122, 15)
        Me.lnklblUE.TabIndex = 59
        Me.lnklblUE.TabStop = True
        Me.lnklblUE.Text = "Übersicht anzeigen..."
        Me.lnklblUE.UseMnemonic = False
        '
        'Label40
        '
        Me.Label40.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(189, 15)
        Me.Label40.Margin = New System.Windows.Forms.Padding(3)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(156, 18)
        Me.Label40.TabIndex = 84
        Me.Label40.Text = "Energiedatenblätter"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.Panel1.Location = New System.Drawing.Point(3, 267)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(529, 3)
        Me.Panel1.TabIndex = 85
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(450, 276)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(82, 23)
        Me.cmdClose.TabIndex = 86
        Me.cmdClose.Text = "Schließen"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'EnBereiche
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MinimumSize = New System.Drawing.Size(535, 302)
        Me.Name = "EnBereiche"
        Me.Size = New System.Drawing.Size(535, 302)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbUEnBer As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtBennenung As System.Windows.Forms.TextBox
    Friend WithEvents txtBennenungKurz As System.Windows.Forms.TextBox
    Friend WithEvents txtFlaeche As System.Windows.Forms.TextBox
    Friend WithEvents txtRH As System.Windows.Forms.TextBox
    Friend WithEvents txtAnschrift As System.Windows.Forms.TextBox
    Friend WithEvents txtStrasse As System.Windows.Forms.TextBox
    Friend WithEvents txtPLZOrt As System.Windows.Forms.TextBox
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents lnklblOpen As System.Windows.Forms.LinkLabel
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents lnklblUE As System.Windows.Forms.LinkLabel

End Class
