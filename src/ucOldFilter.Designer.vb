<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucOldFilter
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
        Me.cmbGRSTNr = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkFilter = New System.Windows.Forms.CheckBox()
        Me.cmbAdresse = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbWEinheit = New System.Windows.Forms.ComboBox()
        Me.lblWEinheit = New System.Windows.Forms.Label()
        Me.cmbLiegID = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdRefreshFilter = New System.Windows.Forms.Button()
        Me.cmbObjTyp = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmbGRSTNr
        '
        Me.cmbGRSTNr.FormattingEnabled = True
        Me.cmbGRSTNr.Location = New System.Drawing.Point(212, 6)
        Me.cmbGRSTNr.MaxDropDownItems = 16
        Me.cmbGRSTNr.Name = "cmbGRSTNr"
        Me.cmbGRSTNr.Size = New System.Drawing.Size(90, 21)
        Me.cmbGRSTNr.TabIndex = 43
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(146, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 42
        Me.Label5.Text = "GstNr.:"
        '
        'chkFilter
        '
        Me.chkFilter.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkFilter.BackColor = System.Drawing.Color.Transparent
        Me.chkFilter.FlatAppearance.CheckedBackColor = System.Drawing.Color.Khaki
        Me.chkFilter.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gold
        Me.chkFilter.ImageIndex = 2
        Me.chkFilter.Location = New System.Drawing.Point(616, 28)
        Me.chkFilter.Name = "chkFilter"
        Me.chkFilter.Size = New System.Drawing.Size(24, 22)
        Me.chkFilter.TabIndex = 41
        Me.chkFilter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkFilter.UseVisualStyleBackColor = False
        '
        'cmbAdresse
        '
        Me.cmbAdresse.FormattingEnabled = True
        Me.cmbAdresse.Location = New System.Drawing.Point(374, 3)
        Me.cmbAdresse.MaxDropDownItems = 16
        Me.cmbAdresse.Name = "cmbAdresse"
        Me.cmbAdresse.Size = New System.Drawing.Size(266, 21)
        Me.cmbAdresse.TabIndex = 40
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(308, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "Adresse:"
        '
        'cmbWEinheit
        '
        Me.cmbWEinheit.FormattingEnabled = True
        Me.cmbWEinheit.Location = New System.Drawing.Point(105, 30)
        Me.cmbWEinheit.MaxDropDownItems = 16
        Me.cmbWEinheit.Name = "cmbWEinheit"
        Me.cmbWEinheit.Size = New System.Drawing.Size(197, 21)
        Me.cmbWEinheit.TabIndex = 38
        '
        'lblWEinheit
        '
        Me.lblWEinheit.AutoSize = True
        Me.lblWEinheit.Location = New System.Drawing.Point(8, 33)
        Me.lblWEinheit.Name = "lblWEinheit"
        Me.lblWEinheit.Size = New System.Drawing.Size(91, 13)
        Me.lblWEinheit.TabIndex = 37
        Me.lblWEinheit.Text = "Wirschaftseinheit:"
        '
        'cmbLiegID
        '
        Me.cmbLiegID.FormattingEnabled = True
        Me.cmbLiegID.Location = New System.Drawing.Point(58, 3)
        Me.cmbLiegID.MaxDropDownItems = 16
        Me.cmbLiegID.Name = "cmbLiegID"
        Me.cmbLiegID.Size = New System.Drawing.Size(73, 21)
        Me.cmbLiegID.TabIndex = 36
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "Lieg-ID:"
        '
        'cmdRefreshFilter
        '
        Me.cmdRefreshFilter.ImageIndex = 3
        Me.cmdRefreshFilter.Location = New System.Drawing.Point(586, 28)
        Me.cmdRefreshFilter.Name = "cmdRefreshFilter"
        Me.cmdRefreshFilter.Size = New System.Drawing.Size(24, 22)
        Me.cmdRefreshFilter.TabIndex = 34
        Me.cmdRefreshFilter.UseVisualStyleBackColor = True
        '
        'cmbObjTyp
        '
        Me.cmbObjTyp.FormattingEnabled = True
        Me.cmbObjTyp.Location = New System.Drawing.Point(374, 30)
        Me.cmbObjTyp.MaxDropDownItems = 16
        Me.cmbObjTyp.Name = "cmbObjTyp"
        Me.cmbObjTyp.Size = New System.Drawing.Size(206, 21)
        Me.cmbObjTyp.TabIndex = 33
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(308, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Objekttyp:"
        '
        'ucOldFilter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cmbGRSTNr)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.chkFilter)
        Me.Controls.Add(Me.cmbAdresse)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbWEinheit)
        Me.Controls.Add(Me.lblWEinheit)
        Me.Controls.Add(Me.cmbLiegID)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdRefreshFilter)
        Me.Controls.Add(Me.cmbObjTyp)
        Me.Controls.Add(Me.Label1)
        Me.Name = "ucOldFilter"
        Me.Size = New System.Drawing.Size(756, 552)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbGRSTNr As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkFilter As System.Windows.Forms.CheckBox
    Friend WithEvents cmbAdresse As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbWEinheit As System.Windows.Forms.ComboBox
    Friend WithEvents lblWEinheit As System.Windows.Forms.Label
    Friend WithEvents cmbLiegID As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdRefreshFilter As System.Windows.Forms.Button
    Friend WithEvents cmbObjTyp As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
