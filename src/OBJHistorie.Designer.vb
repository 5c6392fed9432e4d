<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OBJHistorie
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
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OBJHistorie))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgObjHistorie = New TORTERIO.TORTERIO_DataGridView()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.dgfbHistorie = New TORTERIO.DataGridFilterBox()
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
        Me.colEdit = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colDelete = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colIsObject = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colObjekttyp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colWirtschaftskoerper = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colObjektbezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLigID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOBJID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEreignis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPRJNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPrjName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgObjHistorie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgObjHistorie
        '
        Me.dgObjHistorie.AllowUserToAddRows = False
        Me.dgObjHistorie.AllowUserToDeleteRows = False
        Me.dgObjHistorie.AllowUserToResizeRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.dgObjHistorie.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.dgObjHistorie.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgObjHistorie.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgObjHistorie.BackgroundColor = System.Drawing.Color.White
        Me.dgObjHistorie.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgObjHistorie.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgObjHistorie.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgObjHistorie.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colEdit, Me.colDelete, Me.colIsObject, Me.colID, Me.colObjekttyp, Me.colWirtschaftskoerper, Me.colObjektbezeichnung, Me.colLigID, Me.colOBJID, Me.colIm, Me.colBis, Me.colEreignis, Me.colPRJNr, Me.colPrjName})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.Khaki
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgObjHistorie.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgObjHistorie.EnableHeadersVisualStyles = False
        Me.dgObjHistorie.Location = New System.Drawing.Point(3, 28)
        Me.dgObjHistorie.MultiSelect = False
        Me.dgObjHistorie.Name = "dgObjHistorie"
        Me.dgObjHistorie.ReadOnly = True
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgObjHistorie.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgObjHistorie.RowHeadersVisible = False
        Me.dgObjHistorie.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgObjHistorie.Size = New System.Drawing.Size(877, 597)
        Me.dgObjHistorie.TabIndex = 0
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Image = CType(resources.GetObject("cmdAdd.Image"), System.Drawing.Image)
        Me.cmdAdd.Location = New System.Drawing.Point(643, 3)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(34, 19)
        Me.cmdAdd.TabIndex = 2
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'dgfbHistorie
        '
        Me.dgfbHistorie.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgfbHistorie.Datagrid = Me.dgObjHistorie
        Me.dgfbHistorie.FilterDelay = 500
        Me.dgfbHistorie.FilterLabel = Nothing
        Me.dgfbHistorie.FilterPrefix = Nothing
        Me.dgfbHistorie.FilterPrefixOr = False
        Me.dgfbHistorie.Location = New System.Drawing.Point(683, 3)
        Me.dgfbHistorie.ManualFilter = Nothing
        Me.dgfbHistorie.ManualFilterOr = False
        Me.dgfbHistorie.MinimumSize = New System.Drawing.Size(0, 22)
        Me.dgfbHistorie.Name = "dgfbHistorie"
        Me.dgfbHistorie.SetFiltertext = "Suchtext hier eingeben..."
        Me.dgfbHistorie.Size = New System.Drawing.Size(197, 22)
        Me.dgfbHistorie.TabIndex = 3
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "ID"
        Me.DataGridViewTextBoxColumn1.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 26
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Objekttyp"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Objekttyp"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Visible = False
        Me.DataGridViewTextBoxColumn2.Width = 86
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Wirtschaftskoerper"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Wirtschaftskörper"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 132
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "BEZ"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Objektbezeichnung"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 141
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "RKVID"
        Me.DataGridViewTextBoxColumn5.HeaderText = "RKV-ID"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn5.Visible = False
        Me.DataGridViewTextBoxColumn5.Width = 74
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "LIEGID"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Lieg-ID"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn6.Visible = False
        Me.DataGridViewTextBoxColumn6.Width = 73
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "OBJID"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Objekt-ID"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Visible = False
        Me.DataGridViewTextBoxColumn7.Width = 86
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "IM"
        Me.DataGridViewTextBoxColumn8.HeaderText = "(Im/Vom) Jahr"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 102
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "BIS"
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn9.HeaderText = "(Bis) Jahr"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 57
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "EREIGNIS"
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn10.HeaderText = "Ereignis"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 77
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "PROJEKTNUMMER"
        Me.DataGridViewTextBoxColumn11.HeaderText = "Projektunummer"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Width = 122
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "Projektname"
        Me.DataGridViewTextBoxColumn12.HeaderText = "Projektname"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        '
        'colEdit
        '
        Me.colEdit.HeaderText = ""
        Me.colEdit.Image = My.Resources.Resources.i_edit
        Me.colEdit.Name = "colEdit"
        Me.colEdit.ReadOnly = True
        Me.colEdit.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colEdit.Width = 18
        '
        'colDelete
        '
        Me.colDelete.HeaderText = ""
        Me.colDelete.Image = My.Resources.Resources.i_del
        Me.colDelete.Name = "colDelete"
        Me.colDelete.ReadOnly = True
        Me.colDelete.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colDelete.Width = 18
        '
        'colIsObject
        '
        Me.colIsObject.DataPropertyName = "IsObjekt"
        Me.colIsObject.HeaderText = "Typ"
        Me.colIsObject.Name = "colIsObject"
        Me.colIsObject.ReadOnly = True
        Me.colIsObject.Width = 50
        '
        'colID
        '
        Me.colID.DataPropertyName = "ID"
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.ReadOnly = True
        Me.colID.Visible = False
        Me.colID.Width = 26
        '
        'colObjekttyp
        '
        Me.colObjekttyp.DataPropertyName = "Objekttyp"
        Me.colObjekttyp.HeaderText = "Objekttyp"
        Me.colObjekttyp.Name = "colObjekttyp"
        Me.colObjekttyp.ReadOnly = True
        Me.colObjekttyp.Width = 86
        '
        'colWirtschaftskoerper
        '
        Me.colWirtschaftskoerper.DataPropertyName = "Wirtschaftskoerper"
        Me.colWirtschaftskoerper.HeaderText = "Wirtschaftskörper"
        Me.colWirtschaftskoerper.Name = "colWirtschaftskoerper"
        Me.colWirtschaftskoerper.ReadOnly = True
        Me.colWirtschaftskoerper.Width = 132
        '
        'colObjektbezeichnung
        '
        Me.colObjektbezeichnung.DataPropertyName = "BEZ"
        Me.colObjektbezeichnung.HeaderText = "Objektbezeichnung"
        Me.colObjektbezeichnung.Name = "colObjektbezeichnung"
        Me.colObjektbezeichnung.ReadOnly = True
        Me.colObjektbezeichnung.Width = 141
        '
        'colLigID
        '
        Me.colLigID.DataPropertyName = "LIEGID"
        Me.colLigID.HeaderText = "Lieg-ID"
        Me.colLigID.Name = "colLigID"
        Me.colLigID.ReadOnly = True
        Me.colLigID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colLigID.Visible = False
        Me.colLigID.Width = 73
        '
        'colOBJID
        '
        Me.colOBJID.DataPropertyName = "OBJID"
        Me.colOBJID.HeaderText = "Objekt-ID"
        Me.colOBJID.Name = "colOBJID"
        Me.colOBJID.ReadOnly = True
        Me.colOBJID.Visible = False
        Me.colOBJID.Width = 86
        '
        'colIm
        '
        Me.colIm.DataPropertyName = "IM"
        Me.colIm.HeaderText = "(Im/Vom) Jahr"
        Me.colIm.Name = "colIm"
        Me.colIm.ReadOnly = True
        Me.colIm.Width = 50
        '
        'colBis
        '
        Me.colBis.DataPropertyName = "BIS"
        Me.colBis.HeaderText = "(Bis) Jahr"
        Me.colBis.Name = "colBis"
        Me.colBis.ReadOnly = True
        Me.colBis.Width = 50
        '
        'colEreignis
        '
        Me.colEreignis.DataPropertyName = "EREIGNIS"
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colEreignis.DefaultCellStyle = DataGridViewCellStyle3
        Me.colEreignis.HeaderText = "Ereignis"
        Me.colEreignis.Name = "colEreignis"
        Me.colEreignis.ReadOnly = True
        Me.colEreignis.Width = 130
        '
        'colPRJNr
        '
        Me.colPRJNr.DataPropertyName = "PROJEKTNUMMER"
        Me.colPRJNr.HeaderText = "Projektnummer"
        Me.colPRJNr.Name = "colPRJNr"
        Me.colPRJNr.ReadOnly = True
        Me.colPRJNr.Width = 122
        '
        'colPrjName
        '
        Me.colPrjName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colPrjName.DataPropertyName = "Projektname"
        Me.colPrjName.HeaderText = "Projektname"
        Me.colPrjName.Name = "colPrjName"
        Me.colPrjName.ReadOnly = True
        '
        'OBJHistorie
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.Controls.Add(Me.dgfbHistorie)
        Me.Controls.Add(Me.dgObjHistorie)
        Me.Controls.Add(Me.cmdAdd)
        Me.MinimumSize = New System.Drawing.Size(658, 400)
        Me.Name = "OBJHistorie"
        Me.Size = New System.Drawing.Size(883, 625)
        CType(Me.dgObjHistorie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgObjHistorie As TORTERIO.TORTERIO_DataGridView
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents dgfbHistorie As TORTERIO.DataGridFilterBox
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
    Friend WithEvents colEdit As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents colDelete As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents colIsObject As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colObjekttyp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colWirtschaftskoerper As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colObjektbezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLigID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOBJID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEreignis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPRJNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPrjName As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
