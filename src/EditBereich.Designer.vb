<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditBereich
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditBereich))
        Me.tbBereich = New System.Windows.Forms.TextBox()
        Me.cmdAddBereich = New System.Windows.Forms.Button()
        Me.panHTrim_Filter = New System.Windows.Forms.Panel()
        Me.dgBereiche = New TORTERIO.ADGV.AdvancedDataGridView()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.cmdAbbrechen = New System.Windows.Forms.Button()
        CType(Me.dgBereiche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbBereich
        '
        Me.tbBereich.Location = New System.Drawing.Point(32, 24)
        Me.tbBereich.Name = "tbBereich"
        Me.tbBereich.Size = New System.Drawing.Size(352, 20)
        Me.tbBereich.TabIndex = 0
        '
        'cmdAddBereich
        '
        Me.cmdAddBereich.Image = My.Resources.Resources.add
        Me.cmdAddBereich.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAddBereich.Location = New System.Drawing.Point(405, 22)
        Me.cmdAddBereich.Name = "cmdAddBereich"
        Me.cmdAddBereich.Size = New System.Drawing.Size(85, 23)
        Me.cmdAddBereich.TabIndex = 1
        Me.cmdAddBereich.Text = "Hinzufügen"
        Me.cmdAddBereich.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAddBereich.UseVisualStyleBackColor = True
        '
        'panHTrim_Filter
        '
        Me.panHTrim_Filter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panHTrim_Filter.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.panHTrim_Filter.Location = New System.Drawing.Point(-85, 69)
        Me.panHTrim_Filter.Name = "panHTrim_Filter"
        Me.panHTrim_Filter.Size = New System.Drawing.Size(970, 3)
        Me.panHTrim_Filter.TabIndex = 17
        '
        'dgBereiche
        '
        Me.dgBereiche.AllowUserToAddRows = False
        Me.dgBereiche.AllowUserToDeleteRows = False
        Me.dgBereiche.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.dgBereiche.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgBereiche.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgBereiche.BackgroundColor = System.Drawing.Color.White
        Me.dgBereiche.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgBereiche.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgBereiche.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgBereiche.DefaultCellBehavior = TORTERIO.ADGV.ADGVColumnHeaderCellBehavior.LeftAlignText
        Me.dgBereiche.DefaultDateTimeGrouping = TORTERIO.ADGV.ADGVFilterMenuDateTimeGrouping.Minutes
        Me.dgBereiche.EnableHeadersVisualStyles = False
        Me.dgBereiche.Location = New System.Drawing.Point(12, 99)
        Me.dgBereiche.MultiSelect = False
        Me.dgBereiche.Name = "dgBereiche"
        Me.dgBereiche.RowHeadersWidth = 25
        Me.dgBereiche.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgBereiche.Size = New System.Drawing.Size(776, 298)
        Me.dgBereiche.SortDescription = CType(resources.GetObject("dgBereiche.SortDescription"), System.Collections.Generic.Dictionary(Of String, String))
        Me.dgBereiche.TabIndex = 0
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
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdSave)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmdAbbrechen)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(608, 403)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(180, 35)
        Me.FlowLayoutPanel1.TabIndex = 20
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
        'EditBereich
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.dgBereiche)
        Me.Controls.Add(Me.panHTrim_Filter)
        Me.Controls.Add(Me.cmdAddBereich)
        Me.Controls.Add(Me.tbBereich)
        Me.Name = "EditBereich"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Bereich Bearbeiten"
        CType(Me.dgBereiche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tbBereich As System.Windows.Forms.TextBox
    Friend WithEvents cmdAddBereich As System.Windows.Forms.Button
    Friend WithEvents panHTrim_Filter As Panel
    Friend WithEvents dgBereiche As TORTERIO.ADGV.AdvancedDataGridView
    Friend WithEvents cmdSave As Button
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents cmdAbbrechen As Button
End Class
