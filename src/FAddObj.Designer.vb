<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FAddObj
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FAddObj))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.panLiegAnVerControls = New System.Windows.Forms.Panel()
        Me.cmdAbbruch = New System.Windows.Forms.Button()
        Me.cmdAnlegen = New System.Windows.Forms.Button()
        Me.lbObjAdd = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbObjID = New System.Windows.Forms.TextBox()
        Me.tbBezeichnung = New System.Windows.Forms.TextBox()
        Me.tbNutz = New System.Windows.Forms.TextBox()
        Me.tbStrasse = New System.Windows.Forms.TextBox()
        Me.tbHausnr = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.panLiegAnVerControls.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.SystemColors.Window
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 115.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.panLiegAnVerControls, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.lbObjAdd, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.tbObjID, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.tbBezeichnung, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.tbNutz, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.tbStrasse, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.tbHausnr, 1, 6)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 8
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(592, 231)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = TORTERIO.TORTERIO_Theming.Theming.CurrentTheme.AccentColor
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel1, 2)
        Me.Panel1.Location = New System.Drawing.Point(3, 33)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(586, 3)
        Me.Panel1.TabIndex = 15
        '
        'panLiegAnVerControls
        '
        Me.panLiegAnVerControls.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.panLiegAnVerControls, 2)
        Me.panLiegAnVerControls.Controls.Add(Me.cmdAbbruch)
        Me.panLiegAnVerControls.Controls.Add(Me.cmdAnlegen)
        Me.panLiegAnVerControls.Location = New System.Drawing.Point(339, 203)
        Me.panLiegAnVerControls.Name = "panLiegAnVerControls"
        Me.panLiegAnVerControls.Size = New System.Drawing.Size(250, 25)
        Me.panLiegAnVerControls.TabIndex = 8
        '
        'cmdAbbruch
        '
        Me.cmdAbbruch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAbbruch.Location = New System.Drawing.Point(168, 0)
        Me.cmdAbbruch.Name = "cmdAbbruch"
        Me.cmdAbbruch.Size = New System.Drawing.Size(79, 22)
        Me.cmdAbbruch.TabIndex = 2
        Me.cmdAbbruch.Text = "Abbrechen"
        Me.cmdAbbruch.UseVisualStyleBackColor = True
        '
        'cmdAnlegen
        '
        Me.cmdAnlegen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAnlegen.Location = New System.Drawing.Point(86, 0)
        Me.cmdAnlegen.Name = "cmdAnlegen"
        Me.cmdAnlegen.Size = New System.Drawing.Size(76, 22)
        Me.cmdAnlegen.TabIndex = 1
        Me.cmdAnlegen.Text = "Anlegen"
        Me.cmdAnlegen.UseVisualStyleBackColor = True
        '
        'lbObjAdd
        '
        Me.lbObjAdd.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.lbObjAdd, 2)
        Me.lbObjAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbObjAdd.Location = New System.Drawing.Point(3, 5)
        Me.lbObjAdd.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.lbObjAdd.Name = "lbObjAdd"
        Me.lbObjAdd.Size = New System.Drawing.Size(65, 16)
        Me.lbObjAdd.TabIndex = 9
        Me.lbObjAdd.Text = "lbObjAdd"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 43)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Objekt-ID"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 68)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Bezeichnung"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 128)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Nutzung"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 153)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Straße"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 178)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Hausnummer"
        '
        'tbObjID
        '
        Me.tbObjID.Location = New System.Drawing.Point(118, 43)
        Me.tbObjID.MaxLength = 3
        Me.tbObjID.Name = "tbObjID"
        Me.tbObjID.Size = New System.Drawing.Size(45, 20)
        Me.tbObjID.TabIndex = 17
        '
        'tbBezeichnung
        '
        Me.tbBezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbBezeichnung.Location = New System.Drawing.Point(118, 68)
        Me.tbBezeichnung.MaxLength = 255
        Me.tbBezeichnung.Multiline = True
        Me.tbBezeichnung.Name = "tbBezeichnung"
        Me.tbBezeichnung.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbBezeichnung.Size = New System.Drawing.Size(471, 54)
        Me.tbBezeichnung.TabIndex = 17
        '
        'tbNutz
        '
        Me.tbNutz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNutz.Location = New System.Drawing.Point(118, 128)
        Me.tbNutz.MaxLength = 50
        Me.tbNutz.Name = "tbNutz"
        Me.tbNutz.Size = New System.Drawing.Size(471, 20)
        Me.tbNutz.TabIndex = 17
        '
        'tbStrasse
        '
        Me.tbStrasse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbStrasse.Location = New System.Drawing.Point(118, 153)
        Me.tbStrasse.MaxLength = 70
        Me.tbStrasse.Name = "tbStrasse"
        Me.tbStrasse.Size = New System.Drawing.Size(471, 20)
        Me.tbStrasse.TabIndex = 17
        '
        'tbHausnr
        '
        Me.tbHausnr.Location = New System.Drawing.Point(118, 178)
        Me.tbHausnr.MaxLength = 20
        Me.tbHausnr.Name = "tbHausnr"
        Me.tbHausnr.Size = New System.Drawing.Size(217, 20)
        Me.tbHausnr.TabIndex = 17
        '
        'FAddObj
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(592, 231)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FAddObj"
        Me.Text = "Objekt anlegen"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.panLiegAnVerControls.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents panLiegAnVerControls As Panel
    Friend WithEvents cmdAbbruch As Button
    Friend WithEvents cmdAnlegen As Button
    Friend WithEvents lbObjAdd As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents tbObjID As TextBox
    Friend WithEvents tbBezeichnung As TextBox
    Friend WithEvents tbNutz As TextBox
    Friend WithEvents tbStrasse As TextBox
    Friend WithEvents tbHausnr As TextBox
End Class
