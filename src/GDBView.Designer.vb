<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GDBView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GDBView))
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.lnklblStrom = New System.Windows.Forms.LinkLabel()
        Me.lnklblHeizung = New System.Windows.Forms.LinkLabel()
        Me.lnklblBaukoerper = New System.Windows.Forms.LinkLabel()
        Me.lnklblLueftung = New System.Windows.Forms.LinkLabel()
        Me.lnklblW = New System.Windows.Forms.LinkLabel()
        Me.lnklblWA = New System.Windows.Forms.LinkLabel()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.cmnuTabGDB = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAddPage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeletePage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRenamePage = New System.Windows.Forms.ToolStripMenuItem()
        Me.sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuUEnChange = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopy2UEnBereich = New System.Windows.Forms.ToolStripMenuItem()
        Me.sep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPrintCurrent = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCancel = New System.Windows.Forms.ToolStripMenuItem()
        Me.tpDesign = New System.Windows.Forms.TabPage()
        Me.panMain = New System.Windows.Forms.Panel()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lnklblAddPage = New System.Windows.Forms.LinkLabel()
        Me.cmdNextEn = New System.Windows.Forms.Button()
        Me.cmdPrevEn = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.cmnuTabGDB.SuspendLayout()
        Me.tpDesign.SuspendLayout()
        Me.panMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.FlowLayoutPanel1.Controls.Add(Me.lnklblStrom)
        Me.FlowLayoutPanel1.Controls.Add(Me.lnklblHeizung)
        Me.FlowLayoutPanel1.Controls.Add(Me.lnklblBaukoerper)
        Me.FlowLayoutPanel1.Controls.Add(Me.lnklblLueftung)
        Me.FlowLayoutPanel1.Controls.Add(Me.lnklblW)
        Me.FlowLayoutPanel1.Controls.Add(Me.lnklblWA)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(134, 50)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(495, 35)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
        'lnklblStrom
        '
        Me.lnklblStrom.AutoSize = True
        Me.lnklblStrom.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblStrom.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnklblStrom.Location = New System.Drawing.Point(9, 9)
        Me.lnklblStrom.Margin = New System.Windows.Forms.Padding(9)
        Me.lnklblStrom.Name = "lnklblStrom"
        Me.lnklblStrom.Size = New System.Drawing.Size(46, 16)
        Me.lnklblStrom.TabIndex = 1
        Me.lnklblStrom.TabStop = True
        Me.lnklblStrom.Text = "Strom"
        Me.lnklblStrom.VisitedLinkColor = System.Drawing.Color.Purple
        '
        'lnklblHeizung
        '
        Me.lnklblHeizung.AutoSize = True
        Me.lnklblHeizung.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblHeizung.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnklblHeizung.Location = New System.Drawing.Point(73, 9)
        Me.lnklblHeizung.Margin = New System.Windows.Forms.Padding(9)
        Me.lnklblHeizung.Name = "lnklblHeizung"
        Me.lnklblHeizung.Size = New System.Drawing.Size(60, 16)
        Me.lnklblHeizung.TabIndex = 2
        Me.lnklblHeizung.TabStop = True
        Me.lnklblHeizung.Text = "Heizung"
        Me.lnklblHeizung.VisitedLinkColor = System.Drawing.Color.Purple
        '
        'lnklblBaukoerper
        '
        Me.lnklblBaukoerper.AutoSize = True
        Me.lnklblBaukoerper.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblBaukoerper.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnklblBaukoerper.Location = New System.Drawing.Point(151, 9)
        Me.lnklblBaukoerper.Margin = New System.Windows.Forms.Padding(9)
        Me.lnklblBaukoerper.Name = "lnklblBaukoerper"
        Me.lnklblBaukoerper.Size = New System.Drawing.Size(74, 16)
        Me.lnklblBaukoerper.TabIndex = 3
        Me.lnklblBaukoerper.TabStop = True
        Me.lnklblBaukoerper.Text = "Baukörper"
        Me.lnklblBaukoerper.VisitedLinkColor = System.Drawing.Color.Purple
        '
        'lnklblLueftung
        '
        Me.lnklblLueftung.AutoSize = True
        Me.lnklblLueftung.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblLueftung.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnklblLueftung.Location = New System.Drawing.Point(243, 9)
        Me.lnklblLueftung.Margin = New System.Windows.Forms.Padding(9)
        Me.lnklblLueftung.Name = "lnklblLueftung"
        Me.lnklblLueftung.Size = New System.Drawing.Size(56, 16)
        Me.lnklblLueftung.TabIndex = 4
        Me.lnklblLueftung.TabStop = True
        Me.lnklblLueftung.Text = "Lüftung"
        Me.lnklblLueftung.VisitedLinkColor = System.Drawing.Color.Purple
        '
        'lnklblW
        '
        Me.lnklblW.AutoSize = True
        Me.lnklblW.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblW.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnklblW.Location = New System.Drawing.Point(317, 9)
        Me.lnklblW.Margin = New System.Windows.Forms.Padding(9)
        Me.lnklblW.Name = "lnklblW"
        Me.lnklblW.Size = New System.Drawing.Size(90, 16)
        Me.lnklblW.TabIndex = 5
        Me.lnklblW.TabStop = True
        Me.lnklblW.Text = "Warmwasser"
        Me.lnklblW.VisitedLinkColor = System.Drawing.Color.Purple
        '
        'lnklblWA
        '
        Me.lnklblWA.AutoSize = True
        Me.lnklblWA.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblWA.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnklblWA.Location = New System.Drawing.Point(425, 9)
        Me.lnklblWA.Margin = New System.Windows.Forms.Padding(9)
        Me.lnklblWA.Name = "lnklblWA"
        Me.lnklblWA.Size = New System.Drawing.Size(54, 16)
        Me.lnklblWA.TabIndex = 6
        Me.lnklblWA.TabStop = True
        Me.lnklblWA.Text = "Wasser"
        Me.lnklblWA.VisitedLinkColor = System.Drawing.Color.Purple
        '
        'tabMain
        '
        Me.tabMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabMain.ContextMenuStrip = Me.cmnuTabGDB
        Me.tabMain.Controls.Add(Me.tpDesign)
        Me.tabMain.Location = New System.Drawing.Point(3, 100)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(756, 477)
        Me.tabMain.TabIndex = 1
        '
        'cmnuTabGDB
        '
        Me.cmnuTabGDB.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddPage, Me.mnuDeletePage, Me.mnuRenamePage, Me.sep1, Me.mnuUEnChange, Me.mnuCopy2UEnBereich, Me.sep2, Me.mnuPrintCurrent, Me.mnuPrintAll, Me.ToolStripSeparator1, Me.mnuCancel})
        Me.cmnuTabGDB.Name = "cmnuTabGDB"
        Me.cmnuTabGDB.Size = New System.Drawing.Size(253, 198)
        '
        'mnuAddPage
        '
        Me.mnuAddPage.Image = CType(resources.GetObject("mnuAddPage.Image"), System.Drawing.Image)
        Me.mnuAddPage.ImageTransparentColor = System.Drawing.Color.Black
        Me.mnuAddPage.Name = "mnuAddPage"
        Me.mnuAddPage.Size = New System.Drawing.Size(252, 22)
        Me.mnuAddPage.Text = "Neu..."
        '
        'mnuDeletePage
        '
        Me.mnuDeletePage.Image = CType(resources.GetObject("mnuDeletePage.Image"), System.Drawing.Image)
        Me.mnuDeletePage.Name = "mnuDeletePage"
        Me.mnuDeletePage.Size = New System.Drawing.Size(252, 22)
        Me.mnuDeletePage.Text = "Löschen"
        '
        'mnuRenamePage
        '
        Me.mnuRenamePage.Name = "mnuRenamePage"
        Me.mnuRenamePage.Size = New System.Drawing.Size(252, 22)
        Me.mnuRenamePage.Text = "Blatt Umbenennen..."
        '
        'sep1
        '
        Me.sep1.Name = "sep1"
        Me.sep1.Size = New System.Drawing.Size(249, 6)
        '
        'mnuUEnChange
        '
        Me.mnuUEnChange.Name = "mnuUEnChange"
        Me.mnuUEnChange.Size = New System.Drawing.Size(252, 22)
        Me.mnuUEnChange.Text = "Unter Energiebereich ändern"
        '
        'mnuCopy2UEnBereich
        '
        Me.mnuCopy2UEnBereich.Image = CType(resources.GetObject("mnuCopy2UEnBereich.Image"), System.Drawing.Image)
        Me.mnuCopy2UEnBereich.Name = "mnuCopy2UEnBereich"
        Me.mnuCopy2UEnBereich.Size = New System.Drawing.Size(252, 22)
        Me.mnuCopy2UEnBereich.Text = "In Unterenergiebereich kopieren..."
        '
        'sep2
        '
        Me.sep2.Name = "sep2"
        Me.sep2.Size = New System.Drawing.Size(249, 6)
        '
        'mnuPrintCurrent
        '
        Me.mnuPrintCurrent.Image = CType(resources.GetObject("mnuPrintCurrent.Image"), System.Drawing.Image)
        Me.mnuPrintCurrent.Name = "mnuPrintCurrent"
        Me.mnuPrintCurrent.Size = New System.Drawing.Size(252, 22)
        Me.mnuPrintCurrent.Text = "Drucken"
        '
        'mnuPrintAll
        '
        Me.mnuPrintAll.Name = "mnuPrintAll"
        Me.mnuPrintAll.Size = New System.Drawing.Size(252, 22)
        Me.mnuPrintAll.Text = "Alle Drucken..."
        Me.mnuPrintAll.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(249, 6)
        '
        'mnuCancel
        '
        Me.mnuCancel.Name = "mnuCancel"
        Me.mnuCancel.Size = New System.Drawing.Size(252, 22)
        Me.mnuCancel.Text = "Abbrechen"
        '
        'tpDesign
        '
        Me.tpDesign.BackColor = System.Drawing.Color.White
        Me.tpDesign.Controls.Add(Me.panMain)
        Me.tpDesign.Location = New System.Drawing.Point(4, 22)
        Me.tpDesign.Name = "tpDesign"
        Me.tpDesign.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDesign.Size = New System.Drawing.Size(748, 451)
        Me.tpDesign.TabIndex = 0
        Me.tpDesign.UseVisualStyleBackColor = True
        '
        'panMain
        '
        Me.panMain.Controls.Add(Me.Label38)
        Me.panMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panMain.Location = New System.Drawing.Point(3, 3)
        Me.panMain.Name = "panMain"
        Me.panMain.Size = New System.Drawing.Size(742, 445)
        Me.panMain.TabIndex = 3
        '
        'Label38
        '
        Me.Label38.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Firebrick
        Me.Label38.Location = New System.Drawing.Point(224, 216)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(272, 23)
        Me.Label38.TabIndex = 2
        Me.Label38.Text = "Bitte ein Datenblatt wählen..."
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(308, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(146, 23)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Gebäudedaten"
        '
        'Panel10
        '
        Me.Panel10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel10.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.Panel10.Location = New System.Drawing.Point(6, 91)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(750, 3)
        Me.Panel10.TabIndex = 52
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(674, 591)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(85, 24)
        Me.cmdClose.TabIndex = 53
        Me.cmdClose.Text = "Schließen"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.Panel1.Location = New System.Drawing.Point(6, 582)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(750, 3)
        Me.Panel1.TabIndex = 52
        '
        'lnklblAddPage
        '
        Me.lnklblAddPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnklblAddPage.AutoSize = True
        Me.lnklblAddPage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnklblAddPage.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnklblAddPage.Location = New System.Drawing.Point(9, 595)
        Me.lnklblAddPage.Margin = New System.Windows.Forms.Padding(9)
        Me.lnklblAddPage.Name = "lnklblAddPage"
        Me.lnklblAddPage.Size = New System.Drawing.Size(160, 15)
        Me.lnklblAddPage.TabIndex = 54
        Me.lnklblAddPage.TabStop = True
        Me.lnklblAddPage.Text = "Neues Datenblatt Anlegen..."
        Me.lnklblAddPage.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'cmdNextEn
        '
        Me.cmdNextEn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNextEn.Image = CType(resources.GetObject("cmdNextEn.Image"), System.Drawing.Image)
        Me.cmdNextEn.Location = New System.Drawing.Point(719, 64)
        Me.cmdNextEn.Name = "cmdNextEn"
        Me.cmdNextEn.Size = New System.Drawing.Size(33, 23)
        Me.cmdNextEn.TabIndex = 55
        Me.cmdNextEn.UseVisualStyleBackColor = True
        '
        'cmdPrevEn
        '
        Me.cmdPrevEn.Image = CType(resources.GetObject("cmdPrevEn.Image"), System.Drawing.Image)
        Me.cmdPrevEn.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPrevEn.Location = New System.Drawing.Point(12, 64)
        Me.cmdPrevEn.Name = "cmdPrevEn"
        Me.cmdPrevEn.Size = New System.Drawing.Size(33, 23)
        Me.cmdPrevEn.TabIndex = 56
        Me.cmdPrevEn.UseVisualStyleBackColor = True
        '
        'GDBView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.cmdPrevEn)
        Me.Controls.Add(Me.cmdNextEn)
        Me.Controls.Add(Me.lnklblAddPage)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.MinimumSize = New System.Drawing.Size(762, 623)
        Me.Name = "GDBView"
        Me.Size = New System.Drawing.Size(762, 623)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.tabMain.ResumeLayout(False)
        Me.cmnuTabGDB.ResumeLayout(False)
        Me.tpDesign.ResumeLayout(False)
        Me.panMain.ResumeLayout(False)
        Me.panMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lnklblStrom As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblHeizung As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblBaukoerper As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblLueftung As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblW As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblWA As System.Windows.Forms.LinkLabel
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tpDesign As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents panMain As System.Windows.Forms.Panel
    Friend WithEvents lnklblAddPage As System.Windows.Forms.LinkLabel
    Friend WithEvents cmnuTabGDB As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuAddPage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeletePage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCancel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRenamePage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUEnChange As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdNextEn As System.Windows.Forms.Button
    Friend WithEvents cmdPrevEn As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents mnuPrintCurrent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPrintAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopy2UEnBereich As System.Windows.Forms.ToolStripMenuItem
End Class
