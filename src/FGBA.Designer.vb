<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FGBA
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FGBA))
    Me.Label1 = New System.Windows.Forms.Label()
    Me.cmbEZ = New System.Windows.Forms.ComboBox()
    Me.cmdShow = New System.Windows.Forms.Button()
    Me.repView = New Microsoft.Reporting.WinForms.ReportViewer()
    Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.panReport = New System.Windows.Forms.Panel()
    Me.TableLayoutPanel1.SuspendLayout()
    Me.Panel1.SuspendLayout()
    Me.panReport.SuspendLayout()
    Me.SuspendLayout()
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(3, 11)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(115, 13)
    Me.Label1.TabIndex = 1
    Me.Label1.Text = "Einlagezahl auswählen"
    '
    'cmbEZ
    '
    Me.cmbEZ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cmbEZ.FormattingEnabled = True
    Me.cmbEZ.Location = New System.Drawing.Point(124, 8)
    Me.cmbEZ.Name = "cmbEZ"
    Me.cmbEZ.Size = New System.Drawing.Size(180, 21)
    Me.cmbEZ.TabIndex = 2
    '
    'cmdShow
    '
    Me.cmdShow.Location = New System.Drawing.Point(310, 8)
    Me.cmdShow.Name = "cmdShow"
    Me.cmdShow.Size = New System.Drawing.Size(101, 22)
    Me.cmdShow.TabIndex = 3
    Me.cmdShow.Text = "Anzeigen"
    Me.cmdShow.UseVisualStyleBackColor = True
    '
    'repView
    '
    Me.repView.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.repView.Dock = System.Windows.Forms.DockStyle.Fill
    Me.repView.Location = New System.Drawing.Point(0, 0)
    Me.repView.Name = "repView"
    Me.repView.Size = New System.Drawing.Size(617, 410)
    Me.repView.TabIndex = 4
    '
    'TableLayoutPanel1
    '
    Me.TableLayoutPanel1.ColumnCount = 1
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.panReport, 0, 1)
    Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
    Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
    Me.TableLayoutPanel1.RowCount = 2
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 41.0!))
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel1.Size = New System.Drawing.Size(623, 457)
    Me.TableLayoutPanel1.TabIndex = 5
    '
    'Panel1
    '
    Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Panel1.Controls.Add(Me.Label1)
    Me.Panel1.Controls.Add(Me.cmdShow)
    Me.Panel1.Controls.Add(Me.cmbEZ)
    Me.Panel1.Location = New System.Drawing.Point(3, 3)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(617, 35)
    Me.Panel1.TabIndex = 6
    '
    'panReport
    '
    Me.panReport.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.panReport.Controls.Add(Me.repView)
    Me.panReport.Location = New System.Drawing.Point(3, 44)
    Me.panReport.Name = "panReport"
    Me.panReport.Size = New System.Drawing.Size(617, 410)
    Me.panReport.TabIndex = 7
    '
    'FGBA
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.White
    Me.ClientSize = New System.Drawing.Size(623, 457)
    Me.Controls.Add(Me.TableLayoutPanel1)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "FGBA"
    Me.Text = "Grundbuchsauszug"
    Me.TableLayoutPanel1.ResumeLayout(False)
    Me.Panel1.ResumeLayout(False)
    Me.Panel1.PerformLayout()
    Me.panReport.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents cmbEZ As System.Windows.Forms.ComboBox
	Friend WithEvents cmdShow As System.Windows.Forms.Button
  Friend WithEvents repView As Microsoft.Reporting.WinForms.ReportViewer
  Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents panReport As System.Windows.Forms.Panel
End Class
