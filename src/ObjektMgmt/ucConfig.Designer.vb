Namespace ObjektMgmt
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucConfig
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
        Me.lblDataFolder = New System.Windows.Forms.Label()
        Me.cmdOpenFolderSelect = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.trvPGroups = New TORTERIO.TORTERIO_TreeView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPGrp = New System.Windows.Forms.TextBox()
        Me.cmdAddPGrp = New System.Windows.Forms.Button()
        Me.cmdRemPGrp = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.prgPlan = New TORTERIO.TORTERIO_PropertyGrid()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPlanArchivRootNode = New System.Windows.Forms.TextBox()
        Me.txtDataFolder = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDataFolder
        '
        Me.lblDataFolder.AutoSize = True
        Me.lblDataFolder.Location = New System.Drawing.Point(17, 5)
        Me.lblDataFolder.Name = "lblDataFolder"
        Me.lblDataFolder.Size = New System.Drawing.Size(143, 13)
        Me.lblDataFolder.TabIndex = 1
        Me.lblDataFolder.Text = "Pfad zu den Liegenschaften:"
        Me.lblDataFolder.Visible = False
        '
        'cmdOpenFolderSelect
        '
        Me.cmdOpenFolderSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOpenFolderSelect.Location = New System.Drawing.Point(375, 21)
        Me.cmdOpenFolderSelect.Name = "cmdOpenFolderSelect"
        Me.cmdOpenFolderSelect.Size = New System.Drawing.Size(25, 20)
        Me.cmdOpenFolderSelect.TabIndex = 2
        Me.cmdOpenFolderSelect.Text = "..."
        Me.cmdOpenFolderSelect.UseVisualStyleBackColor = True
        Me.cmdOpenFolderSelect.Visible = False
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOK.Location = New System.Drawing.Point(324, 339)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(76, 23)
        Me.cmdOK.TabIndex = 3
        Me.cmdOK.Text = "Schließen"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'trvPGroups
        '
        Me.trvPGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trvPGroups.FullRowSelect = True
        Me.trvPGroups.HideSelection = False
        Me.trvPGroups.Location = New System.Drawing.Point(0, 0)
        Me.trvPGroups.Name = "trvPGroups"
        Me.trvPGroups.ShowLines = False
        Me.trvPGroups.ShowNodeToolTips = True
        Me.trvPGroups.ShowPlusMinus = False
        Me.trvPGroups.ShowRootLines = False
        Me.trvPGroups.Size = New System.Drawing.Size(190, 207)
        Me.trvPGroups.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Plangruppen:"
        '
        'txtPGrp
        '
        Me.txtPGrp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPGrp.Location = New System.Drawing.Point(20, 91)
        Me.txtPGrp.Name = "txtPGrp"
        Me.txtPGrp.Size = New System.Drawing.Size(236, 20)
        Me.txtPGrp.TabIndex = 6
        '
        'cmdAddPGrp
        '
        Me.cmdAddPGrp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAddPGrp.Location = New System.Drawing.Point(262, 89)
        Me.cmdAddPGrp.Name = "cmdAddPGrp"
        Me.cmdAddPGrp.Size = New System.Drawing.Size(70, 22)
        Me.cmdAddPGrp.TabIndex = 7
        Me.cmdAddPGrp.Text = "Hinzufügen"
        Me.cmdAddPGrp.UseVisualStyleBackColor = True
        '
        'cmdRemPGrp
        '
        Me.cmdRemPGrp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRemPGrp.Location = New System.Drawing.Point(337, 89)
        Me.cmdRemPGrp.Name = "cmdRemPGrp"
        Me.cmdRemPGrp.Size = New System.Drawing.Size(62, 22)
        Me.cmdRemPGrp.TabIndex = 8
        Me.cmdRemPGrp.Text = "Entfernen"
        Me.cmdRemPGrp.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(20, 117)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.trvPGroups)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.prgPlan)
        Me.SplitContainer1.Size = New System.Drawing.Size(380, 207)
        Me.SplitContainer1.SplitterDistance = 190
        Me.SplitContainer1.TabIndex = 9
        '
        'prgPlan
        '
        Me.prgPlan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.prgPlan.HelpVisible = False
        Me.prgPlan.Location = New System.Drawing.Point(0, 0)
        Me.prgPlan.Name = "prgPlan"
        Me.prgPlan.Size = New System.Drawing.Size(186, 207)
        Me.prgPlan.TabIndex = 10
        Me.prgPlan.ToolbarVisible = False
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(0, 344)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(68, 21)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Panel10
        '
        Me.Panel10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel10.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.Panel10.Location = New System.Drawing.Point(3, 69)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(397, 3)
        Me.Panel10.TabIndex = 52
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.Panel1.Location = New System.Drawing.Point(3, 330)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(397, 3)
        Me.Panel1.TabIndex = 53
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(17, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(148, 13)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "Verzeichnissname Planarchiv:"
        Me.Label2.Visible = False
        '
        'txtPlanArchivRootNode
        '
        Me.txtPlanArchivRootNode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPlanArchivRootNode.BackColor = System.Drawing.SystemColors.Window
        Me.txtPlanArchivRootNode.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "PlanRootNode", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPlanArchivRootNode.Location = New System.Drawing.Point(180, 43)
        Me.txtPlanArchivRootNode.Name = "txtPlanArchivRootNode"
        Me.txtPlanArchivRootNode.ReadOnly = True
        Me.txtPlanArchivRootNode.Size = New System.Drawing.Size(189, 20)
        Me.txtPlanArchivRootNode.TabIndex = 54
        Me.txtPlanArchivRootNode.Visible = False
        '
        'txtDataFolder
        '
        Me.txtDataFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDataFolder.BackColor = System.Drawing.SystemColors.Window
        Me.txtDataFolder.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "PlannRootDir", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtDataFolder.Location = New System.Drawing.Point(20, 21)
        Me.txtDataFolder.Name = "txtDataFolder"
        Me.txtDataFolder.ReadOnly = True
        Me.txtDataFolder.Size = New System.Drawing.Size(349, 20)
        Me.txtDataFolder.TabIndex = 0
        Me.txtDataFolder.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(17, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(205, 18)
        Me.Label3.TabIndex = 56
        Me.Label3.Text = "Plangruppenkonfiguration"
        '
        'ucConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPlanArchivRootNode)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.cmdRemPGrp)
        Me.Controls.Add(Me.cmdAddPGrp)
        Me.Controls.Add(Me.txtPGrp)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdOpenFolderSelect)
        Me.Controls.Add(Me.lblDataFolder)
        Me.Controls.Add(Me.txtDataFolder)
        Me.Name = "ucConfig"
        Me.Size = New System.Drawing.Size(403, 365)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDataFolder As System.Windows.Forms.TextBox
    Friend WithEvents lblDataFolder As System.Windows.Forms.Label
    Friend WithEvents cmdOpenFolderSelect As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents trvPGroups As System.Windows.Forms.TreeView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPGrp As System.Windows.Forms.TextBox
    Friend WithEvents cmdAddPGrp As System.Windows.Forms.Button
    Friend WithEvents cmdRemPGrp As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents prgPlan As System.Windows.Forms.PropertyGrid
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtPlanArchivRootNode As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
End Namespace
