<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FDoc
    Inherits System.Windows.Forms.Form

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
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FDoc))
        Me.dgDoc = New TORTERIO.TORTERIO_DataGridView()
        Me.colOpen = New TORTERIO.TORTERIO_LinkColumn()
        Me.colDel = New TORTERIO.TORTERIO_LinkColumn()
        Me.colCatID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colWID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRKVID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDocId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBez = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDatVertrag = New GarlaRen.CalendarColumn()
        Me.colDatBeginn = New GarlaRen.CalendarColumn()
        Me.colDatEnde = New GarlaRen.CalendarColumn()
        Me.colDatErinner = New GarlaRen.CalendarColumn()
        Me.colToolTip = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPath = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colExt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSpan = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lnkAdd = New System.Windows.Forms.LinkLabel()
        Me.panDoc = New System.Windows.Forms.Panel()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CalendarColumn1 = New GarlaRen.CalendarColumn()
        Me.CalendarColumn2 = New GarlaRen.CalendarColumn()
        Me.CalendarColumn3 = New GarlaRen.CalendarColumn()
        Me.CalendarColumn4 = New GarlaRen.CalendarColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panDoc.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgDoc
        '
        Me.dgDoc.AllowUserToAddRows = False
        Me.dgDoc.AllowUserToDeleteRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.dgDoc.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.dgDoc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgDoc.BackgroundColor = System.Drawing.Color.White
        Me.dgDoc.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(151, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDoc.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgDoc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDoc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colOpen, Me.colDel, Me.colCatID, Me.colWID, Me.colRKVID, Me.colDocId, Me.colBez, Me.colAZ, Me.colDatVertrag, Me.colDatBeginn, Me.colDatEnde, Me.colDatErinner, Me.colToolTip, Me.colPath, Me.colExt, Me.colName, Me.colSpan})
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.Khaki
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgDoc.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgDoc.EnableHeadersVisualStyles = False
        Me.dgDoc.Location = New System.Drawing.Point(0, 0)
        Me.dgDoc.MultiSelect = False
        Me.dgDoc.Name = "dgDoc"
        Me.dgDoc.ReadOnly = True
        Me.dgDoc.RowHeadersVisible = False
        Me.dgDoc.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgDoc.Size = New System.Drawing.Size(626, 244)
        Me.dgDoc.TabIndex = 0
        '
        'colOpen
        '
        Me.colOpen.HeaderText = "Öffnen"
        Me.colOpen.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.colOpen.Name = "colOpen"
        Me.colOpen.ReadOnly = True
        Me.colOpen.Text = "Öffnen"
        Me.colOpen.UseColumnTextForLinkValue = True
        Me.colOpen.Width = 60
        '
        'colDel
        '
        Me.colDel.HeaderText = "Entfernen"
        Me.colDel.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.colDel.Name = "colDel"
        Me.colDel.ReadOnly = True
        Me.colDel.Text = "Entfernen"
        Me.colDel.UseColumnTextForLinkValue = True
        Me.colDel.Visible = False
        Me.colDel.Width = 75
        '
        'colCatID
        '
        Me.colCatID.DataPropertyName = "CategoryId"
        Me.colCatID.HeaderText = "CatID"
        Me.colCatID.Name = "colCatID"
        Me.colCatID.ReadOnly = True
        Me.colCatID.Visible = False
        '
        'colWID
        '
        Me.colWID.DataPropertyName = "wid"
        Me.colWID.HeaderText = "WID"
        Me.colWID.Name = "colWID"
        Me.colWID.ReadOnly = True
        Me.colWID.Visible = False
        '
        'colRKVID
        '
        Me.colRKVID.DataPropertyName = "rkv_id"
        Me.colRKVID.HeaderText = "RKVID"
        Me.colRKVID.Name = "colRKVID"
        Me.colRKVID.ReadOnly = True
        Me.colRKVID.Visible = False
        '
        'colDocId
        '
        Me.colDocId.DataPropertyName = "DocId"
        Me.colDocId.HeaderText = "DocId"
        Me.colDocId.Name = "colDocId"
        Me.colDocId.ReadOnly = True
        Me.colDocId.Visible = False
        '
        'colBez
        '
        Me.colBez.DataPropertyName = "bezeichnung"
        Me.colBez.HeaderText = "Bezeichnung"
        Me.colBez.Name = "colBez"
        Me.colBez.ReadOnly = True
        Me.colBez.Width = 140
        '
        'colAZ
        '
        Me.colAZ.DataPropertyName = "az"
        Me.colAZ.HeaderText = "Aktenzeichen"
        Me.colAZ.Name = "colAZ"
        Me.colAZ.ReadOnly = True
        '
        'colDatVertrag
        '
        Me.colDatVertrag.DataPropertyName = "Datum_Vertrag"
        Me.colDatVertrag.HeaderText = "Datum Vertrag"
        Me.colDatVertrag.Name = "colDatVertrag"
        Me.colDatVertrag.ReadOnly = True
        '
        'colDatBeginn
        '
        Me.colDatBeginn.DataPropertyName = "Datum_Beginn"
        Me.colDatBeginn.HeaderText = "Datum Beginn"
        Me.colDatBeginn.Name = "colDatBeginn"
        Me.colDatBeginn.ReadOnly = True
        '
        'colDatEnde
        '
        Me.colDatEnde.DataPropertyName = "Datum_Ende"
        Me.colDatEnde.HeaderText = "Datum Ende"
        Me.colDatEnde.Name = "colDatEnde"
        Me.colDatEnde.ReadOnly = True
        '
        'colDatErinner
        '
        Me.colDatErinner.DataPropertyName = "Datum_Erinnerung"
        Me.colDatErinner.HeaderText = "Datum Erinnerung"
        Me.colDatErinner.Name = "colDatErinner"
        Me.colDatErinner.ReadOnly = True
        Me.colDatErinner.Width = 120
        '
        'colToolTip
        '
        Me.colToolTip.DataPropertyName = "tooltip"
        Me.colToolTip.HeaderText = "ToolTip"
        Me.colToolTip.Name = "colToolTip"
        Me.colToolTip.ReadOnly = True
        Me.colToolTip.Visible = False
        '
        'colPath
        '
        Me.colPath.DataPropertyName = "path"
        Me.colPath.HeaderText = "path"
        Me.colPath.Name = "colPath"
        Me.colPath.ReadOnly = True
        Me.colPath.Visible = False
        '
        'colExt
        '
        Me.colExt.DataPropertyName = "ext"
        Me.colExt.HeaderText = "ext"
        Me.colExt.Name = "colExt"
        Me.colExt.ReadOnly = True
        Me.colExt.Visible = False
        '
        'colName
        '
        Me.colName.DataPropertyName = "name"
        Me.colName.HeaderText = "Name"
        Me.colName.Name = "colName"
        Me.colName.ReadOnly = True
        Me.colName.Visible = False
        '
        'colSpan
        '
        Me.colSpan.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colSpan.HeaderText = ""
        Me.colSpan.Name = "colSpan"
        Me.colSpan.ReadOnly = True
        '
        'lnkAdd
        '
        Me.lnkAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkAdd.AutoSize = True
        Me.lnkAdd.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkAdd.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkAdd.Location = New System.Drawing.Point(-3, 254)
        Me.lnkAdd.Name = "lnkAdd"
        Me.lnkAdd.Size = New System.Drawing.Size(78, 15)
        Me.lnkAdd.TabIndex = 1
        Me.lnkAdd.TabStop = True
        Me.lnkAdd.Text = "Hinzufügen..."
        Me.lnkAdd.Visible = False
        '
        'panDoc
        '
        Me.panDoc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panDoc.Controls.Add(Me.cmdClose)
        Me.panDoc.Controls.Add(Me.dgDoc)
        Me.panDoc.Controls.Add(Me.lnkAdd)
        Me.panDoc.Location = New System.Drawing.Point(12, 12)
        Me.panDoc.Name = "panDoc"
        Me.panDoc.Size = New System.Drawing.Size(626, 273)
        Me.panDoc.TabIndex = 2
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(553, 250)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(73, 23)
        Me.cmdClose.TabIndex = 3
        Me.cmdClose.Text = "Schließen"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "CategoryId"
        Me.DataGridViewTextBoxColumn1.HeaderText = "CatID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "wid"
        Me.DataGridViewTextBoxColumn2.HeaderText = "WID"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Visible = False
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "rkv_id"
        Me.DataGridViewTextBoxColumn3.HeaderText = "RKVID"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Visible = False
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "DocId"
        Me.DataGridViewTextBoxColumn4.HeaderText = "DocId"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Visible = False
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Bezeichnung"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 140
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "az"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Aktenzeichen"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'CalendarColumn1
        '
        Me.CalendarColumn1.DataPropertyName = "Datum_Vertrag"
        Me.CalendarColumn1.HeaderText = "Datum Vertrag"
        Me.CalendarColumn1.Name = "CalendarColumn1"
        '
        'CalendarColumn2
        '
        Me.CalendarColumn2.DataPropertyName = "Datum_Beginn"
        Me.CalendarColumn2.HeaderText = "Datum Beginn"
        Me.CalendarColumn2.Name = "CalendarColumn2"
        '
        'CalendarColumn3
        '
        Me.CalendarColumn3.DataPropertyName = "Datum_Ende"
        Me.CalendarColumn3.HeaderText = "Datum Ende"
        Me.CalendarColumn3.Name = "CalendarColumn3"
        '
        'CalendarColumn4
        '
        Me.CalendarColumn4.DataPropertyName = "Datum_Erinnerung"
        Me.CalendarColumn4.HeaderText = "Datum Erinnerung"
        Me.CalendarColumn4.Name = "CalendarColumn4"
        Me.CalendarColumn4.Width = 120
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "tooltip"
        Me.DataGridViewTextBoxColumn7.HeaderText = "ToolTip"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Visible = False
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "path"
        Me.DataGridViewTextBoxColumn8.HeaderText = "path"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Visible = False
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "ext"
        Me.DataGridViewTextBoxColumn9.HeaderText = "ext"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Visible = False
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "name"
        Me.DataGridViewTextBoxColumn10.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Visible = False
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn11.HeaderText = ""
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'FDoc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(650, 287)
        Me.Controls.Add(Me.panDoc)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FDoc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Dokument - Verträge"
        CType(Me.dgDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panDoc.ResumeLayout(False)
        Me.panDoc.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgDoc As TORTERIO.TORTERIO_DataGridView
    Friend WithEvents lnkAdd As System.Windows.Forms.LinkLabel
    Friend WithEvents panDoc As System.Windows.Forms.Panel
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CalendarColumn1 As GarlaRen.CalendarColumn
    Friend WithEvents CalendarColumn2 As GarlaRen.CalendarColumn
    Friend WithEvents CalendarColumn3 As GarlaRen.CalendarColumn
    Friend WithEvents CalendarColumn4 As GarlaRen.CalendarColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOpen As TORTERIO.TORTERIO_LinkColumn
    Friend WithEvents colDel As TORTERIO.TORTERIO_LinkColumn
    Friend WithEvents colCatID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colWID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRKVID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDocId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBez As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAZ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDatVertrag As GarlaRen.CalendarColumn
    Friend WithEvents colDatBeginn As GarlaRen.CalendarColumn
    Friend WithEvents colDatEnde As GarlaRen.CalendarColumn
    Friend WithEvents colDatErinner As GarlaRen.CalendarColumn
    Friend WithEvents colToolTip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPath As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colExt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSpan As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
