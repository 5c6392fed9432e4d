<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FEditObjHistorie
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FEditObjHistorie))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbLiegId = New System.Windows.Forms.ComboBox()
        Me.cmbObjID = New System.Windows.Forms.ComboBox()
        Me.tbEreignis = New System.Windows.Forms.TextBox()
        Me.bSave = New System.Windows.Forms.Button()
        Me.bCancle = New System.Windows.Forms.Button()
        Me.cmbPrNr = New System.Windows.Forms.ComboBox()
        Me.mtbBisJahr = New System.Windows.Forms.MaskedTextBox()
        Me.mtbVonJahr = New System.Windows.Forms.MaskedTextBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Liegenschaft"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Objekt"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "vom Jahr"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "bis Jahr"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 121)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Ereignis"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 208)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Projektnummer"
        '
        'cmbLiegId
        '
        Me.cmbLiegId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbLiegId.DisplayMember = "ANZEIGE"
        Me.cmbLiegId.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLiegId.DropDownWidth = 300
        Me.cmbLiegId.FormattingEnabled = True
        Me.cmbLiegId.Location = New System.Drawing.Point(94, 12)
        Me.cmbLiegId.Name = "cmbLiegId"
        Me.cmbLiegId.Size = New System.Drawing.Size(249, 21)
        Me.cmbLiegId.TabIndex = 0
        Me.cmbLiegId.ValueMember = "LIEGID"
        '
        'cmbObjID
        '
        Me.cmbObjID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbObjID.DisplayMember = "ANZEIGE"
        Me.cmbObjID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbObjID.FormattingEnabled = True
        Me.cmbObjID.Location = New System.Drawing.Point(95, 39)
        Me.cmbObjID.Name = "cmbObjID"
        Me.cmbObjID.Size = New System.Drawing.Size(249, 21)
        Me.cmbObjID.TabIndex = 1
        Me.cmbObjID.ValueMember = "OBJID"
        '
        'tbEreignis
        '
        Me.tbEreignis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbEreignis.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.tbEreignis.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.tbEreignis.Location = New System.Drawing.Point(95, 118)
        Me.tbEreignis.MaxLength = 300
        Me.tbEreignis.Multiline = True
        Me.tbEreignis.Name = "tbEreignis"
        Me.tbEreignis.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tbEreignis.Size = New System.Drawing.Size(248, 80)
        Me.tbEreignis.TabIndex = 4
        '
        'bSave
        '
        Me.bSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bSave.Location = New System.Drawing.Point(188, 231)
        Me.bSave.Name = "bSave"
        Me.bSave.Size = New System.Drawing.Size(75, 23)
        Me.bSave.TabIndex = 6
        Me.bSave.Text = "Speichern"
        Me.bSave.UseVisualStyleBackColor = True
        '
        'bCancle
        '
        Me.bCancle.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bCancle.Location = New System.Drawing.Point(269, 231)
        Me.bCancle.Name = "bCancle"
        Me.bCancle.Size = New System.Drawing.Size(75, 23)
        Me.bCancle.TabIndex = 13
        Me.bCancle.Text = "Abbrechen"
        Me.bCancle.UseVisualStyleBackColor = True
        '
        'cmbPrNr
        '
        Me.cmbPrNr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPrNr.DisplayMember = "ANZEIGE"
        Me.cmbPrNr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrNr.DropDownWidth = 300
        Me.cmbPrNr.FormattingEnabled = True
        Me.cmbPrNr.Location = New System.Drawing.Point(94, 204)
        Me.cmbPrNr.Name = "cmbPrNr"
        Me.cmbPrNr.Size = New System.Drawing.Size(249, 21)
        Me.cmbPrNr.TabIndex = 14
        Me.cmbPrNr.ValueMember = "Projektnr"
        '
        'mtbBisJahr
        '
        Me.mtbBisJahr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mtbBisJahr.Location = New System.Drawing.Point(94, 92)
        Me.mtbBisJahr.Mask = "0000"
        Me.mtbBisJahr.Name = "mtbBisJahr"
        Me.mtbBisJahr.PromptChar = Global.Microsoft.VisualBasic.ChrW(46)
        Me.mtbBisJahr.Size = New System.Drawing.Size(249, 20)
        Me.mtbBisJahr.TabIndex = 15
        '
        'mtbVonJahr
        '
        Me.mtbVonJahr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mtbVonJahr.Location = New System.Drawing.Point(95, 66)
        Me.mtbVonJahr.Mask = "0000"
        Me.mtbVonJahr.Name = "mtbVonJahr"
        Me.mtbVonJahr.PromptChar = Global.Microsoft.VisualBasic.ChrW(46)
        Me.mtbVonJahr.Size = New System.Drawing.Size(248, 20)
        Me.mtbVonJahr.TabIndex = 16
        '
        'FEditObjHistorie
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(356, 266)
        Me.Controls.Add(Me.mtbVonJahr)
        Me.Controls.Add(Me.mtbBisJahr)
        Me.Controls.Add(Me.cmbPrNr)
        Me.Controls.Add(Me.bCancle)
        Me.Controls.Add(Me.bSave)
        Me.Controls.Add(Me.tbEreignis)
        Me.Controls.Add(Me.cmbObjID)
        Me.Controls.Add(Me.cmbLiegId)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FEditObjHistorie"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Objekthistorie bearbeiten"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbLiegId As System.Windows.Forms.ComboBox
    Friend WithEvents cmbObjID As System.Windows.Forms.ComboBox
    Friend WithEvents tbEreignis As System.Windows.Forms.TextBox
    Friend WithEvents bSave As System.Windows.Forms.Button
    Friend WithEvents bCancle As System.Windows.Forms.Button
    Friend WithEvents cmbPrNr As System.Windows.Forms.ComboBox
    Friend WithEvents mtbBisJahr As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtbVonJahr As System.Windows.Forms.MaskedTextBox
End Class
