<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FObjHistorie
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.obhObjHistorie = New GarlaRen.OBJHistorie()
        Me.panBottom = New System.Windows.Forms.Panel()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.panBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'obhObjHistorie
        '
        Me.obhObjHistorie.BackColor = System.Drawing.Color.White
        Me.obhObjHistorie.Dock = System.Windows.Forms.DockStyle.Fill
        Me.obhObjHistorie.Location = New System.Drawing.Point(0, 0)
        Me.obhObjHistorie.Name = "obhObjHistorie"
        Me.obhObjHistorie.Size = New System.Drawing.Size(884, 482)
        Me.obhObjHistorie.TabIndex = 0
        '
        'panBottom
        '
        Me.panBottom.Controls.Add(Me.cmdClose)
        Me.panBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panBottom.Location = New System.Drawing.Point(0, 482)
        Me.panBottom.Name = "panBottom"
        Me.panBottom.Size = New System.Drawing.Size(884, 39)
        Me.panBottom.TabIndex = 1
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Location = New System.Drawing.Point(790, 8)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(82, 23)
        Me.cmdClose.TabIndex = 0
        Me.cmdClose.Text = "Schließen"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'FObjHistorie
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(884, 521)
        Me.Controls.Add(Me.obhObjHistorie)
        Me.Controls.Add(Me.panBottom)
        Me.MinimumSize = New System.Drawing.Size(600, 400)
        Me.Name = "FObjHistorie"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Objekthistorie"
        Me.panBottom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents obhObjHistorie As GarlaRen.OBJHistorie
    Friend WithEvents panBottom As System.Windows.Forms.Panel
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
