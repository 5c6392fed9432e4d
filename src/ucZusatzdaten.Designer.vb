<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucZusatzdaten
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgLIGZusatz = New TORTERIO.TORTERIO_DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colHauptgruppe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDetail = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMenge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEinheit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBemerkung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSpan = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgLIGZusatz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgLIGZusatz
        '
        Me.dgLIGZusatz.AllowUserToAddRows = False
        Me.dgLIGZusatz.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.dgLIGZusatz.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgLIGZusatz.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgLIGZusatz.BackgroundColor = System.Drawing.Color.White
        Me.dgLIGZusatz.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgLIGZusatz.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgLIGZusatz.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgLIGZusatz.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colHauptgruppe, Me.colDetail, Me.colMenge, Me.colEinheit, Me.colBemerkung, Me.colSpan})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Khaki
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgLIGZusatz.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgLIGZusatz.EnableHeadersVisualStyles = False
        Me.dgLIGZusatz.Location = New System.Drawing.Point(3, 3)
        Me.dgLIGZusatz.MultiSelect = False
        Me.dgLIGZusatz.Name = "dgLIGZusatz"
        Me.dgLIGZusatz.ReadOnly = True
        Me.dgLIGZusatz.RowHeadersWidth = 25
        Me.dgLIGZusatz.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgLIGZusatz.Size = New System.Drawing.Size(801, 394)
        Me.dgLIGZusatz.TabIndex = 1
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "HAUPTGRUPPE"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Hauptgruppe"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 140
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "DETAIL"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Detail"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 240
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "MENGE"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Menge"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 80
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "EINHEIT"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Einheit"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 70
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "BEMERKUNG"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Bemerkung"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 240
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn6.HeaderText = ""
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'colHauptgruppe
        '
        Me.colHauptgruppe.DataPropertyName = "HAUPTGRUPPE"
        Me.colHauptgruppe.HeaderText = "Hauptgruppe"
        Me.colHauptgruppe.Name = "colHauptgruppe"
        Me.colHauptgruppe.ReadOnly = True
        Me.colHauptgruppe.Width = 180
        '
        'colDetail
        '
        Me.colDetail.DataPropertyName = "DETAIL"
        Me.colDetail.HeaderText = "Detail"
        Me.colDetail.Name = "colDetail"
        Me.colDetail.ReadOnly = True
        Me.colDetail.Width = 440
        '
        'colMenge
        '
        Me.colMenge.DataPropertyName = "MENGE"
        Me.colMenge.HeaderText = "Menge"
        Me.colMenge.Name = "colMenge"
        Me.colMenge.ReadOnly = True
        Me.colMenge.Width = 80
        '
        'colEinheit
        '
        Me.colEinheit.DataPropertyName = "EINHEIT"
        Me.colEinheit.HeaderText = "Einheit"
        Me.colEinheit.Name = "colEinheit"
        Me.colEinheit.ReadOnly = True
        '
        'colBemerkung
        '
        Me.colBemerkung.DataPropertyName = "BEMERKUNG"
        Me.colBemerkung.HeaderText = "Bemerkung"
        Me.colBemerkung.Name = "colBemerkung"
        Me.colBemerkung.ReadOnly = True
        Me.colBemerkung.Width = 240
        '
        'colSpan
        '
        Me.colSpan.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colSpan.HeaderText = ""
        Me.colSpan.Name = "colSpan"
        Me.colSpan.ReadOnly = True
        '
        'ucZusatzdaten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.dgLIGZusatz)
        Me.Name = "ucZusatzdaten"
        Me.Size = New System.Drawing.Size(807, 400)
        CType(Me.dgLIGZusatz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgLIGZusatz As TORTERIO.TORTERIO_DataGridView
    Friend WithEvents colHauptgruppe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDetail As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMenge As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEinheit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBemerkung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSpan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
