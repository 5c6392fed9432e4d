<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPrintGDB
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FPrintGDB))
        Me.panGDB = New System.Windows.Forms.Panel
        Me.lbl1 = New System.Windows.Forms.Label
        Me.panHTrim_Filter = New System.Windows.Forms.Panel
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.imgPrint = New System.Windows.Forms.ImageList(Me.components)
        Me.lblCount = New System.Windows.Forms.Label
        Me.chkGDB = New System.Windows.Forms.CheckBox
        Me.chkGDH = New System.Windows.Forms.CheckBox
        Me.chkGDL = New System.Windows.Forms.CheckBox
        Me.chkGDS = New System.Windows.Forms.CheckBox
        Me.chkGDW = New System.Windows.Forms.CheckBox
        Me.chkGDWA = New System.Windows.Forms.CheckBox
        Me.prnPageSetup = New System.Windows.Forms.PageSetupDialog
        Me.prnDoc = New System.Drawing.Printing.PrintDocument
        Me.cmdPrintSettings = New System.Windows.Forms.Button
        Me.prnPrintDlg = New System.Windows.Forms.PrintDialog
        Me.chkPrintPreview = New System.Windows.Forms.CheckBox
        Me.chkGDBUE = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'panGDB
        '
        Me.panGDB.Location = New System.Drawing.Point(12, 326)
        Me.panGDB.Name = "panGDB"
        Me.panGDB.Size = New System.Drawing.Size(539, 152)
        Me.panGDB.TabIndex = 0
        '
        'lbl1
        '
        Me.lbl1.AutoSize = True
        Me.lbl1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.Location = New System.Drawing.Point(148, 25)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(267, 19)
        Me.lbl1.TabIndex = 1
        Me.lbl1.Text = "Drucken der Gebäudedatenblätter"
        '
        'panHTrim_Filter
        '
        Me.panHTrim_Filter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panHTrim_Filter.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.panHTrim_Filter.Location = New System.Drawing.Point(3, 58)
        Me.panHTrim_Filter.Name = "panHTrim_Filter"
        Me.panHTrim_Filter.Size = New System.Drawing.Size(555, 3)
        Me.panHTrim_Filter.TabIndex = 34
        '
        'cmdPrint
        '
        Me.cmdPrint.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmdPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdPrint.ImageIndex = 1
        Me.cmdPrint.ImageList = Me.imgPrint
        Me.cmdPrint.Location = New System.Drawing.Point(239, 277)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(75, 24)
        Me.cmdPrint.TabIndex = 35
        Me.cmdPrint.Text = "Drucken"
        Me.cmdPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'imgPrint
        '
        Me.imgPrint.ImageStream = CType(resources.GetObject("imgPrint.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgPrint.TransparentColor = System.Drawing.Color.Transparent
        Me.imgPrint.Images.SetKeyName(0, "PrintSetupHS.png")
        Me.imgPrint.Images.SetKeyName(1, "PrintHS.png")
        '
        'lblCount
        '
        Me.lblCount.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblCount.AutoSize = True
        Me.lblCount.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.Location = New System.Drawing.Point(184, 79)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(219, 15)
        Me.lblCount.TabIndex = 36
        Me.lblCount.Text = "Es wurden xxxxx Datenblätter gefunden"
        '
        'chkGDB
        '
        Me.chkGDB.AutoSize = True
        Me.chkGDB.Checked = True
        Me.chkGDB.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGDB.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGDB.Location = New System.Drawing.Point(231, 132)
        Me.chkGDB.Name = "chkGDB"
        Me.chkGDB.Size = New System.Drawing.Size(83, 19)
        Me.chkGDB.TabIndex = 37
        Me.chkGDB.Text = "Baukörper"
        Me.chkGDB.UseVisualStyleBackColor = True
        '
        'chkGDH
        '
        Me.chkGDH.AutoSize = True
        Me.chkGDH.Checked = True
        Me.chkGDH.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGDH.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGDH.Location = New System.Drawing.Point(231, 155)
        Me.chkGDH.Name = "chkGDH"
        Me.chkGDH.Size = New System.Drawing.Size(71, 19)
        Me.chkGDH.TabIndex = 38
        Me.chkGDH.Text = "Heizung"
        Me.chkGDH.UseVisualStyleBackColor = True
        '
        'chkGDL
        '
        Me.chkGDL.AutoSize = True
        Me.chkGDL.Checked = True
        Me.chkGDL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGDL.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGDL.Location = New System.Drawing.Point(231, 178)
        Me.chkGDL.Name = "chkGDL"
        Me.chkGDL.Size = New System.Drawing.Size(67, 19)
        Me.chkGDL.TabIndex = 39
        Me.chkGDL.Text = "Lüftung"
        Me.chkGDL.UseVisualStyleBackColor = True
        '
        'chkGDS
        '
        Me.chkGDS.AutoSize = True
        Me.chkGDS.Checked = True
        Me.chkGDS.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGDS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGDS.Location = New System.Drawing.Point(231, 201)
        Me.chkGDS.Name = "chkGDS"
        Me.chkGDS.Size = New System.Drawing.Size(59, 19)
        Me.chkGDS.TabIndex = 40
        Me.chkGDS.Text = "Strom"
        Me.chkGDS.UseVisualStyleBackColor = True
        '
        'chkGDW
        '
        Me.chkGDW.AutoSize = True
        Me.chkGDW.Checked = True
        Me.chkGDW.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGDW.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGDW.Location = New System.Drawing.Point(231, 224)
        Me.chkGDW.Name = "chkGDW"
        Me.chkGDW.Size = New System.Drawing.Size(69, 19)
        Me.chkGDW.TabIndex = 41
        Me.chkGDW.Text = "Wasser"
        Me.chkGDW.UseVisualStyleBackColor = True
        '
        'chkGDWA
        '
        Me.chkGDWA.AutoSize = True
        Me.chkGDWA.Checked = True
        Me.chkGDWA.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGDWA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGDWA.Location = New System.Drawing.Point(231, 247)
        Me.chkGDWA.Name = "chkGDWA"
        Me.chkGDWA.Size = New System.Drawing.Size(100, 19)
        Me.chkGDWA.TabIndex = 41
        Me.chkGDWA.Text = "Warmwasser"
        Me.chkGDWA.UseVisualStyleBackColor = True
        '
        'prnPageSetup
        '
        Me.prnPageSetup.Document = Me.prnDoc
        '
        'cmdPrintSettings
        '
        Me.cmdPrintSettings.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cmdPrintSettings.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdPrintSettings.ImageIndex = 0
        Me.cmdPrintSettings.ImageList = Me.imgPrint
        Me.cmdPrintSettings.Location = New System.Drawing.Point(139, 277)
        Me.cmdPrintSettings.Name = "cmdPrintSettings"
        Me.cmdPrintSettings.Size = New System.Drawing.Size(94, 24)
        Me.cmdPrintSettings.TabIndex = 35
        Me.cmdPrintSettings.Text = "Einstellungen"
        Me.cmdPrintSettings.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdPrintSettings.UseVisualStyleBackColor = True
        '
        'prnPrintDlg
        '
        Me.prnPrintDlg.Document = Me.prnDoc
        Me.prnPrintDlg.UseEXDialog = True
        '
        'chkPrintPreview
        '
        Me.chkPrintPreview.AutoSize = True
        Me.chkPrintPreview.Location = New System.Drawing.Point(320, 284)
        Me.chkPrintPreview.Name = "chkPrintPreview"
        Me.chkPrintPreview.Size = New System.Drawing.Size(104, 17)
        Me.chkPrintPreview.TabIndex = 42
        Me.chkPrintPreview.Text = "Druckvoransicht"
        Me.chkPrintPreview.UseVisualStyleBackColor = True
        '
        'chkGDBUE
        '
        Me.chkGDBUE.AutoSize = True
        Me.chkGDBUE.Checked = True
        Me.chkGDBUE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGDBUE.Location = New System.Drawing.Point(231, 109)
        Me.chkGDBUE.Name = "chkGDBUE"
        Me.chkGDBUE.Size = New System.Drawing.Size(71, 17)
        Me.chkGDBUE.TabIndex = 43
        Me.chkGDBUE.Text = "Übersicht"
        Me.chkGDBUE.UseVisualStyleBackColor = True
        '
        'FPrintGDB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(563, 313)
        Me.Controls.Add(Me.chkGDBUE)
        Me.Controls.Add(Me.chkPrintPreview)
        Me.Controls.Add(Me.chkGDWA)
        Me.Controls.Add(Me.chkGDW)
        Me.Controls.Add(Me.chkGDS)
        Me.Controls.Add(Me.chkGDL)
        Me.Controls.Add(Me.chkGDH)
        Me.Controls.Add(Me.chkGDB)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.cmdPrintSettings)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.panHTrim_Filter)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.panGDB)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FPrintGDB"
        Me.Text = "Gebäudedatenblätter drucken..."
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents panGDB As System.Windows.Forms.Panel
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents panHTrim_Filter As System.Windows.Forms.Panel
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents chkGDB As System.Windows.Forms.CheckBox
    Friend WithEvents chkGDH As System.Windows.Forms.CheckBox
    Friend WithEvents chkGDL As System.Windows.Forms.CheckBox
    Friend WithEvents chkGDS As System.Windows.Forms.CheckBox
    Friend WithEvents chkGDW As System.Windows.Forms.CheckBox
    Friend WithEvents chkGDWA As System.Windows.Forms.CheckBox
    Friend WithEvents prnPageSetup As System.Windows.Forms.PageSetupDialog
    Friend WithEvents cmdPrintSettings As System.Windows.Forms.Button
    Friend WithEvents prnDoc As System.Drawing.Printing.PrintDocument
    Friend WithEvents prnPrintDlg As System.Windows.Forms.PrintDialog
    Friend WithEvents imgPrint As System.Windows.Forms.ImageList
    Friend WithEvents chkPrintPreview As System.Windows.Forms.CheckBox
    Friend WithEvents chkGDBUE As System.Windows.Forms.CheckBox
End Class
