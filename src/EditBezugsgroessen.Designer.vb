<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditBezugsgroessen
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditBezugsgroessen))
        Me.cmbBereich = New System.Windows.Forms.ComboBox()
        Me.Bereich = New System.Windows.Forms.Label()
        Me.cmdAddBezugsgroesseToBereich = New System.Windows.Forms.Button()
        Me.panHTrim_Filter = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbBezugsgroessen = New System.Windows.Forms.TextBox()
        Me.dgBezugsgroessen = New TORTERIO.ADGV.AdvancedDataGridView()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdAbbrechen = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbTyp = New System.Windows.Forms.ComboBox()
        CType(Me.dgBezugsgroessen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbBereich
        '
        Me.cmbBereich.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBereich.FormattingEnabled = True
        Me.cmbBereich.Location = New System.Drawing.Point(95, 26)
        Me.cmbBereich.Name = "cmbBereich"
        Me.cmbBereich.Size = New System.Drawing.Size(258, 21)
        Me.cmbBereich.TabIndex = 0
        '
        'Bereich
        '
        Me.Bereich.AutoSize = True
        Me.Bereich.Location = New System.Drawing.Point(12, 29)
        Me.Bereich.Name = "Bereich"
        Me.Bereich.Size = New System.Drawing.Size(43, 13)
        Me.Bereich.TabIndex = 1
        Me.Bereich.Text = "Bereich"
        '
        'cmdAddBezugsgroesseToBereich
        '
        Me.cmdAddBezugsgroesseToBereich.Image = My.Resources.Resources.add
        Me.cmdAddBezugsgroesseToBereich.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAddBezugsgroesseToBereich.Location = New System.Drawing.Point(566, 57)
        Me.cmdAddBezugsgroesseToBereich.Name = "cmdAddBezugsgroesseToBereich"
        Me.cmdAddBezugsgroesseToBereich.Size = New System.Drawing.Size(208, 23)
        Me.cmdAddBezugsgroesseToBereich.TabIndex = 2
        Me.cmdAddBezugsgroesseToBereich.Text = "Bezugsgröße zu Bereich hinzufügen"
        Me.cmdAddBezugsgroesseToBereich.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAddBezugsgroesseToBereich.UseVisualStyleBackColor = True
        '
        'panHTrim_Filter
        '
        Me.panHTrim_Filter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panHTrim_Filter.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.panHTrim_Filter.Location = New System.Drawing.Point(-85, 94)
        Me.panHTrim_Filter.Name = "panHTrim_Filter"
        Me.panHTrim_Filter.Size = New System.Drawing.Size(970, 3)
        Me.panHTrim_Filter.TabIndex = 18
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Bezugsgröße"
        '
        'tbBezugsgroessen
        '
        Me.tbBezugsgroessen.Location = New System.Drawing.Point(95, 59)
        Me.tbBezugsgroessen.Name = "tbBezugsgroessen"
        Me.tbBezugsgroessen.Size = New System.Drawing.Size(258, 20)
        Me.tbBezugsgroessen.TabIndex = 20
        '
        'dgBezugsgroessen
        '
        Me.dgBezugsgroessen.AllowUserToAddRows = False
        Me.dgBezugsgroessen.AllowUserToDeleteRows = False
        Me.dgBezugsgroessen.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.dgBezugsgroessen.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgBezugsgroessen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgBezugsgroessen.BackgroundColor = System.Drawing.Color.White
        Me.dgBezugsgroessen.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgBezugsgroessen.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgBezugsgroessen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgBezugsgroessen.DefaultCellBehavior = TORTERIO.ADGV.ADGVColumnHeaderCellBehavior.WindowsExplorer
        Me.dgBezugsgroessen.DefaultDateTimeGrouping = TORTERIO.ADGV.ADGVFilterMenuDateTimeGrouping.[Default]
        Me.dgBezugsgroessen.EnableHeadersVisualStyles = False
        Me.dgBezugsgroessen.Location = New System.Drawing.Point(12, 113)
        Me.dgBezugsgroessen.MultiSelect = False
        Me.dgBezugsgroessen.Name = "dgBezugsgroessen"
        Me.dgBezugsgroessen.RowHeadersWidth = 25
        Me.dgBezugsgroessen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgBezugsgroessen.Size = New System.Drawing.Size(762, 298)
        Me.dgBezugsgroessen.SortDescription = CType(resources.GetObject("dgBezugsgroessen.SortDescription"), System.Collections.Generic.Dictionary(Of String, String))
        Me.dgBezugsgroessen.TabIndex = 0
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdSave)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdAbbrechen)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(592, 417)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(182, 31)
        Me.FlowLayoutPanel1.TabIndex = 22
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Image = My.Resources.Resources.icon_save
        Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSave.Location = New System.Drawing.Point(3, 3)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(90, 23)
        Me.cmdSave.TabIndex = 19
        Me.cmdSave.Text = "Speichern"
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdAbbrechen
        '
        Me.cmdAbbrechen.Location = New System.Drawing.Point(99, 3)
        Me.cmdAbbrechen.Name = "cmdAbbrechen"
        Me.cmdAbbrechen.Size = New System.Drawing.Size(75, 23)
        Me.cmdAbbrechen.TabIndex = 21
        Me.cmdAbbrechen.Text = "Schließen"
        Me.cmdAbbrechen.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(359, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 13)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Typ"
        '
        'cmbTyp
        '
        Me.cmbTyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTyp.FormattingEnabled = True
        Me.cmbTyp.Location = New System.Drawing.Point(390, 59)
        Me.cmbTyp.Name = "cmbTyp"
        Me.cmbTyp.Size = New System.Drawing.Size(132, 21)
        Me.cmbTyp.TabIndex = 24
        '
        'EditBezugsgroessen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.cmbTyp)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.dgBezugsgroessen)
        Me.Controls.Add(Me.tbBezugsgroessen)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.panHTrim_Filter)
        Me.Controls.Add(Me.cmdAddBezugsgroesseToBereich)
        Me.Controls.Add(Me.Bereich)
        Me.Controls.Add(Me.cmbBereich)
        Me.Name = "EditBezugsgroessen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Bezugsgrößen Bearbeiten"
        CType(Me.dgBezugsgroessen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbBereich As ComboBox
    Friend WithEvents Bereich As Label
    Friend WithEvents cmdAddBezugsgroesseToBereich As Button
    Friend WithEvents panHTrim_Filter As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents tbBezugsgroessen As TextBox
    Friend WithEvents dgBezugsgroessen As TORTERIO.ADGV.AdvancedDataGridView
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents cmdSave As Button
    Friend WithEvents cmdAbbrechen As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents cmbTyp As ComboBox
End Class
