<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucSelectLDB
    Inherits System.Windows.Forms.UserControl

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
        Me.lblBDL = New System.Windows.Forms.Label
        Me.cmbKG = New System.Windows.Forms.ComboBox
        Me.lblBEZ = New System.Windows.Forms.Label
        Me.cmbGEM = New System.Windows.Forms.ComboBox
        Me.lblGEM = New System.Windows.Forms.Label
        Me.cmbBEZ = New System.Windows.Forms.ComboBox
        Me.lblKG = New System.Windows.Forms.Label
        Me.cmbBDL = New System.Windows.Forms.ComboBox
        Me.cmbStaat = New System.Windows.Forms.ComboBox
        Me.lblSTAAT = New System.Windows.Forms.Label
        Me.panLDB = New System.Windows.Forms.Panel
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.panLDB.SuspendLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblBDL
        '
        Me.lblBDL.AutoSize = True
        Me.lblBDL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblBDL.Location = New System.Drawing.Point(4, 4)
        Me.lblBDL.Margin = New System.Windows.Forms.Padding(3)
        Me.lblBDL.Name = "lblBDL"
        Me.lblBDL.Size = New System.Drawing.Size(63, 13)
        Me.lblBDL.TabIndex = 10
        Me.lblBDL.Text = "Bundesland"
        '
        'cmbKG
        '
        Me.cmbKG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbKG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKG.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.cmbKG.FormattingEnabled = True
        Me.errProvider.SetIconAlignment(Me.cmbKG, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.cmbKG.Location = New System.Drawing.Point(143, 76)
        Me.cmbKG.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbKG.Name = "cmbKG"
        Me.cmbKG.Size = New System.Drawing.Size(147, 23)
        Me.cmbKG.TabIndex = 15
        '
        'lblBEZ
        '
        Me.lblBEZ.AutoSize = True
        Me.lblBEZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblBEZ.Location = New System.Drawing.Point(4, 29)
        Me.lblBEZ.Margin = New System.Windows.Forms.Padding(3)
        Me.lblBEZ.Name = "lblBEZ"
        Me.lblBEZ.Size = New System.Drawing.Size(36, 13)
        Me.lblBEZ.TabIndex = 12
        Me.lblBEZ.Text = "Bezirk"
        '
        'cmbGEM
        '
        Me.cmbGEM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGEM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGEM.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.cmbGEM.FormattingEnabled = True
        Me.errProvider.SetIconAlignment(Me.cmbGEM, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.cmbGEM.Location = New System.Drawing.Point(143, 51)
        Me.cmbGEM.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbGEM.Name = "cmbGEM"
        Me.cmbGEM.Size = New System.Drawing.Size(147, 23)
        Me.cmbGEM.TabIndex = 13
        '
        'lblGEM
        '
        Me.lblGEM.AutoSize = True
        Me.lblGEM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblGEM.Location = New System.Drawing.Point(4, 54)
        Me.lblGEM.Margin = New System.Windows.Forms.Padding(3)
        Me.lblGEM.Name = "lblGEM"
        Me.lblGEM.Size = New System.Drawing.Size(55, 13)
        Me.lblGEM.TabIndex = 14
        Me.lblGEM.Text = "Gemeinde"
        '
        'cmbBEZ
        '
        Me.cmbBEZ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbBEZ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBEZ.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.cmbBEZ.FormattingEnabled = True
        Me.errProvider.SetIconAlignment(Me.cmbBEZ, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.cmbBEZ.Location = New System.Drawing.Point(143, 26)
        Me.cmbBEZ.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbBEZ.Name = "cmbBEZ"
        Me.cmbBEZ.Size = New System.Drawing.Size(147, 23)
        Me.cmbBEZ.TabIndex = 11
        '
        'lblKG
        '
        Me.lblKG.AutoSize = True
        Me.lblKG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblKG.Location = New System.Drawing.Point(4, 79)
        Me.lblKG.Margin = New System.Windows.Forms.Padding(3)
        Me.lblKG.Name = "lblKG"
        Me.lblKG.Size = New System.Drawing.Size(94, 13)
        Me.lblKG.TabIndex = 16
        Me.lblKG.Text = "Katastralgemeinde"
        '
        'cmbBDL
        '
        Me.cmbBDL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbBDL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBDL.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.cmbBDL.FormattingEnabled = True
        Me.errProvider.SetIconAlignment(Me.cmbBDL, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.cmbBDL.Location = New System.Drawing.Point(143, 1)
        Me.cmbBDL.Margin = New System.Windows.Forms.Padding(1)
        Me.cmbBDL.Name = "cmbBDL"
        Me.cmbBDL.Size = New System.Drawing.Size(147, 23)
        Me.cmbBDL.TabIndex = 9
        '
        'cmbStaat
        '
        Me.cmbStaat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbStaat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStaat.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.cmbStaat.FormattingEnabled = True
        Me.errProvider.SetIconAlignment(Me.cmbStaat, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.cmbStaat.Location = New System.Drawing.Point(146, 0)
        Me.cmbStaat.Margin = New System.Windows.Forms.Padding(1)
        Me.cmbStaat.Name = "cmbStaat"
        Me.cmbStaat.Size = New System.Drawing.Size(147, 23)
        Me.cmbStaat.TabIndex = 9
        '
        'lblSTAAT
        '
        Me.lblSTAAT.AutoSize = True
        Me.lblSTAAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblSTAAT.Location = New System.Drawing.Point(7, 3)
        Me.lblSTAAT.Margin = New System.Windows.Forms.Padding(3)
        Me.lblSTAAT.Name = "lblSTAAT"
        Me.lblSTAAT.Size = New System.Drawing.Size(32, 13)
        Me.lblSTAAT.TabIndex = 10
        Me.lblSTAAT.Text = "Staat"
        '
        'panLDB
        '
        Me.panLDB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panLDB.Controls.Add(Me.lblBDL)
        Me.panLDB.Controls.Add(Me.lblBEZ)
        Me.panLDB.Controls.Add(Me.lblGEM)
        Me.panLDB.Controls.Add(Me.lblKG)
        Me.panLDB.Controls.Add(Me.cmbBDL)
        Me.panLDB.Controls.Add(Me.cmbBEZ)
        Me.panLDB.Controls.Add(Me.cmbGEM)
        Me.panLDB.Controls.Add(Me.cmbKG)
        Me.panLDB.Location = New System.Drawing.Point(3, 24)
        Me.panLDB.Margin = New System.Windows.Forms.Padding(1)
        Me.panLDB.Name = "panLDB"
        Me.panLDB.Size = New System.Drawing.Size(291, 102)
        Me.panLDB.TabIndex = 17
        '
        'errProvider
        '
        Me.errProvider.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.errProvider.ContainerControl = Me
        '
        'ucSelectLDB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblSTAAT)
        Me.Controls.Add(Me.cmbStaat)
        Me.Controls.Add(Me.panLDB)
        Me.Name = "ucSelectLDB"
        Me.Size = New System.Drawing.Size(298, 131)
        Me.panLDB.ResumeLayout(False)
        Me.panLDB.PerformLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblBDL As System.Windows.Forms.Label
    Friend WithEvents cmbKG As System.Windows.Forms.ComboBox
    Friend WithEvents lblBEZ As System.Windows.Forms.Label
    Friend WithEvents cmbGEM As System.Windows.Forms.ComboBox
    Friend WithEvents lblGEM As System.Windows.Forms.Label
    Friend WithEvents cmbBEZ As System.Windows.Forms.ComboBox
    Friend WithEvents lblKG As System.Windows.Forms.Label
    Friend WithEvents cmbBDL As System.Windows.Forms.ComboBox
    Friend WithEvents cmbStaat As System.Windows.Forms.ComboBox
    Friend WithEvents lblSTAAT As System.Windows.Forms.Label
    Friend WithEvents panLDB As System.Windows.Forms.Panel
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider

End Class
