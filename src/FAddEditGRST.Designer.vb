<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FAddEditGRST
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.splGST = New System.Windows.Forms.SplitContainer()
        Me.cmbGrundbuch = New System.Windows.Forms.ComboBox()
        Me.cmdAddBenAbschn = New System.Windows.Forms.Button()
        Me.lblGB = New System.Windows.Forms.Label()
        Me.lblEZ = New System.Windows.Forms.Label()
        Me.lblAnmerkung = New System.Windows.Forms.Label()
        Me.lblADR = New System.Windows.Forms.Label()
        Me.lblGSTNR = New System.Windows.Forms.Label()
        Me.txtAnmerkung = New System.Windows.Forms.TextBox()
        Me.txtADR = New System.Windows.Forms.TextBox()
        Me.txtEZ = New System.Windows.Forms.TextBox()
        Me.txtGSTNR = New System.Windows.Forms.TextBox()
        Me.ucLDBSelect = New GarlaRen.ucSelectLDB()
        Me.tabBenAbschn = New System.Windows.Forms.TabControl()
        Me.cmsBenAbschn = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDeleteBenAbschn = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.splGST.Panel1.SuspendLayout()
        Me.splGST.Panel2.SuspendLayout()
        Me.splGST.SuspendLayout()
        Me.cmsBenAbschn.SuspendLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'splGST
        '
        Me.splGST.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.splGST.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.splGST.IsSplitterFixed = True
        Me.splGST.Location = New System.Drawing.Point(12, 12)
        Me.splGST.Name = "splGST"
        Me.splGST.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splGST.Panel1
        '
        Me.splGST.Panel1.Controls.Add(Me.cmbGrundbuch)
        Me.splGST.Panel1.Controls.Add(Me.cmdAddBenAbschn)
        Me.splGST.Panel1.Controls.Add(Me.lblGB)
        Me.splGST.Panel1.Controls.Add(Me.lblEZ)
        Me.splGST.Panel1.Controls.Add(Me.lblAnmerkung)
        Me.splGST.Panel1.Controls.Add(Me.lblADR)
        Me.splGST.Panel1.Controls.Add(Me.lblGSTNR)
        Me.splGST.Panel1.Controls.Add(Me.txtAnmerkung)
        Me.splGST.Panel1.Controls.Add(Me.txtADR)
        Me.splGST.Panel1.Controls.Add(Me.txtEZ)
        Me.splGST.Panel1.Controls.Add(Me.txtGSTNR)
        Me.splGST.Panel1.Controls.Add(Me.ucLDBSelect)
        '
        'splGST.Panel2
        '
        Me.splGST.Panel2.Controls.Add(Me.tabBenAbschn)
        Me.splGST.Size = New System.Drawing.Size(661, 397)
        Me.splGST.SplitterDistance = 230
        Me.splGST.TabIndex = 1
        '
        'cmbGrundbuch
        '
        Me.cmbGrundbuch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGrundbuch.FormattingEnabled = True
        Me.cmbGrundbuch.Location = New System.Drawing.Point(148, 204)
        Me.cmbGrundbuch.Name = "cmbGrundbuch"
        Me.cmbGrundbuch.Size = New System.Drawing.Size(184, 21)
        Me.cmbGrundbuch.TabIndex = 6
        '
        'cmdAddBenAbschn
        '
        Me.cmdAddBenAbschn.Location = New System.Drawing.Point(463, 204)
        Me.cmdAddBenAbschn.Name = "cmdAddBenAbschn"
        Me.cmdAddBenAbschn.Size = New System.Drawing.Size(180, 23)
        Me.cmdAddBenAbschn.TabIndex = 5
        Me.cmdAddBenAbschn.Text = "Abschnitt hinzufügen"
        Me.cmdAddBenAbschn.UseVisualStyleBackColor = True
        '
        'lblGB
        '
        Me.lblGB.AutoSize = True
        Me.lblGB.Location = New System.Drawing.Point(10, 209)
        Me.lblGB.Name = "lblGB"
        Me.lblGB.Size = New System.Drawing.Size(60, 13)
        Me.lblGB.TabIndex = 2
        Me.lblGB.Text = "Grundbuch"
        '
        'lblEZ
        '
        Me.lblEZ.AutoSize = True
        Me.lblEZ.Location = New System.Drawing.Point(10, 181)
        Me.lblEZ.Name = "lblEZ"
        Me.lblEZ.Size = New System.Drawing.Size(61, 13)
        Me.lblEZ.TabIndex = 2
        Me.lblEZ.Text = "Einlagezahl"
        '
        'lblAnmerkung
        '
        Me.lblAnmerkung.AutoSize = True
        Me.lblAnmerkung.Location = New System.Drawing.Point(287, 181)
        Me.lblAnmerkung.Name = "lblAnmerkung"
        Me.lblAnmerkung.Size = New System.Drawing.Size(61, 13)
        Me.lblAnmerkung.TabIndex = 2
        Me.lblAnmerkung.Text = "Anmerkung"
        '
        'lblADR
        '
        Me.lblADR.AutoSize = True
        Me.lblADR.Location = New System.Drawing.Point(287, 155)
        Me.lblADR.Name = "lblADR"
        Me.lblADR.Size = New System.Drawing.Size(45, 13)
        Me.lblADR.TabIndex = 2
        Me.lblADR.Text = "Adresse"
        '
        'lblGSTNR
        '
        Me.lblGSTNR.AutoSize = True
        Me.lblGSTNR.Location = New System.Drawing.Point(10, 155)
        Me.lblGSTNR.Name = "lblGSTNR"
        Me.lblGSTNR.Size = New System.Drawing.Size(104, 13)
        Me.lblGSTNR.TabIndex = 2
        Me.lblGSTNR.Text = "Grundstücksnummer"
        '
        'txtAnmerkung
        '
        Me.txtAnmerkung.Location = New System.Drawing.Point(425, 178)
        Me.txtAnmerkung.MaxLength = 255
        Me.txtAnmerkung.Name = "txtAnmerkung"
        Me.txtAnmerkung.Size = New System.Drawing.Size(218, 20)
        Me.txtAnmerkung.TabIndex = 4
        '
        'txtADR
        '
        Me.txtADR.Location = New System.Drawing.Point(425, 152)
        Me.txtADR.MaxLength = 250
        Me.txtADR.Name = "txtADR"
        Me.txtADR.Size = New System.Drawing.Size(218, 20)
        Me.txtADR.TabIndex = 3
        '
        'txtEZ
        '
        Me.txtEZ.Location = New System.Drawing.Point(148, 178)
        Me.txtEZ.MaxLength = 5
        Me.txtEZ.Name = "txtEZ"
        Me.txtEZ.Size = New System.Drawing.Size(112, 20)
        Me.txtEZ.TabIndex = 2
        '
        'txtGSTNR
        '
        Me.txtGSTNR.Location = New System.Drawing.Point(148, 152)
        Me.txtGSTNR.MaxLength = 20
        Me.txtGSTNR.Name = "txtGSTNR"
        Me.txtGSTNR.Size = New System.Drawing.Size(112, 20)
        Me.txtGSTNR.TabIndex = 1
        '
        'ucLDBSelect
        '
        Me.ucLDBSelect.DataSource = Nothing
        Me.ucLDBSelect.DisplayMode = GarlaRen.ucSelectLDB.LDBSelectDisplayMode.STAAT_BDL_BEZ_GEM_KG
        Me.ucLDBSelect.Location = New System.Drawing.Point(5, 12)
        Me.ucLDBSelect.Name = "ucLDBSelect"
        Me.ucLDBSelect.SelectedBDLNR = Nothing
        Me.ucLDBSelect.SelectedBEZNR = Nothing
        Me.ucLDBSelect.SelectedGEMNR = Nothing
        Me.ucLDBSelect.SelectedKGNR = Nothing
        Me.ucLDBSelect.SelectedSTAATNR = Nothing
        Me.ucLDBSelect.ShowSTAAT = True
        Me.ucLDBSelect.Size = New System.Drawing.Size(381, 131)
        Me.ucLDBSelect.TabIndex = 0
        '
        'tabBenAbschn
        '
        Me.tabBenAbschn.ContextMenuStrip = Me.cmsBenAbschn
        Me.tabBenAbschn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabBenAbschn.Location = New System.Drawing.Point(0, 0)
        Me.tabBenAbschn.Name = "tabBenAbschn"
        Me.tabBenAbschn.SelectedIndex = 0
        Me.tabBenAbschn.Size = New System.Drawing.Size(661, 163)
        Me.tabBenAbschn.TabIndex = 0
        '
        'cmsBenAbschn
        '
        Me.cmsBenAbschn.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDeleteBenAbschn})
        Me.cmsBenAbschn.Name = "cmsBenAbschn"
        Me.cmsBenAbschn.Size = New System.Drawing.Size(170, 26)
        '
        'mnuDeleteBenAbschn
        '
        Me.mnuDeleteBenAbschn.Name = "mnuDeleteBenAbschn"
        Me.mnuDeleteBenAbschn.Size = New System.Drawing.Size(169, 22)
        Me.mnuDeleteBenAbschn.Text = "Abschnitt löschen"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(583, 422)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(90, 23)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Abbrechen"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(487, 422)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(90, 23)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "Speichern"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'errProvider
        '
        Me.errProvider.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.errProvider.ContainerControl = Me
        '
        'FAddEditGRST
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(685, 457)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.splGST)
        Me.Name = "FAddEditGRST"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Grundstücke hinzufügen / bearbeiten ..."
        Me.splGST.Panel1.ResumeLayout(False)
        Me.splGST.Panel1.PerformLayout()
        Me.splGST.Panel2.ResumeLayout(False)
        Me.splGST.ResumeLayout(False)
        Me.cmsBenAbschn.ResumeLayout(False)
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ucLDBSelect As ucSelectLDB
    Friend WithEvents splGST As System.Windows.Forms.SplitContainer
    Friend WithEvents lblEZ As System.Windows.Forms.Label
    Friend WithEvents lblGSTNR As System.Windows.Forms.Label
    Friend WithEvents txtEZ As System.Windows.Forms.TextBox
    Friend WithEvents txtGSTNR As System.Windows.Forms.TextBox
    Friend WithEvents lblAnmerkung As System.Windows.Forms.Label
    Friend WithEvents lblADR As System.Windows.Forms.Label
    Friend WithEvents txtAnmerkung As System.Windows.Forms.TextBox
    Friend WithEvents txtADR As System.Windows.Forms.TextBox
    Friend WithEvents tabBenAbschn As System.Windows.Forms.TabControl
    Friend WithEvents cmdAddBenAbschn As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmsBenAbschn As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuDeleteBenAbschn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents cmbGrundbuch As System.Windows.Forms.ComboBox
    Friend WithEvents lblGB As System.Windows.Forms.Label
End Class
