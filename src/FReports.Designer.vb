<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FReports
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FReports))
        Me.repView = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.cmbReports = New System.Windows.Forms.ComboBox()
        Me.cmdShow = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.panReport = New System.Windows.Forms.Panel()
        Me.panReport.SuspendLayout()
        Me.SuspendLayout()
        '
        'repView
        '
        Me.repView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.repView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.repView.Location = New System.Drawing.Point(0, 0)
        Me.repView.Name = "repView"
        Me.repView.Size = New System.Drawing.Size(507, 440)
        Me.repView.TabIndex = 0
        '
        'cmbReports
        '
        Me.cmbReports.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbReports.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReports.FormattingEnabled = True
        Me.cmbReports.Location = New System.Drawing.Point(115, 13)
        Me.cmbReports.Name = "cmbReports"
        Me.cmbReports.Size = New System.Drawing.Size(302, 21)
        Me.cmbReports.TabIndex = 1
        '
        'cmdShow
        '
        Me.cmdShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdShow.Location = New System.Drawing.Point(423, 13)
        Me.cmdShow.Name = "cmdShow"
        Me.cmdShow.Size = New System.Drawing.Size(83, 21)
        Me.cmdShow.TabIndex = 2
        Me.cmdShow.Text = "Anzeigen"
        Me.cmdShow.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Bericht auswählen:"
        '
        'panReport
        '
        Me.panReport.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panReport.Controls.Add(Me.repView)
        Me.panReport.Location = New System.Drawing.Point(-1, 51)
        Me.panReport.Name = "panReport"
        Me.panReport.Size = New System.Drawing.Size(507, 440)
        Me.panReport.TabIndex = 4
        '
        'FReports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(506, 491)
        Me.Controls.Add(Me.panReport)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdShow)
        Me.Controls.Add(Me.cmbReports)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FReports"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Berichte"
        Me.panReport.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents repView As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents cmbReports As System.Windows.Forms.ComboBox
    Friend WithEvents cmdShow As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents panReport As System.Windows.Forms.Panel
End Class
