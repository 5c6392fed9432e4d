<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucGSTBenAbschn
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Me.lblBenArt = New System.Windows.Forms.Label()
        Me.cmbART = New System.Windows.Forms.ComboBox()
        Me.lblNU = New System.Windows.Forms.Label()
        Me.cmbNU = New System.Windows.Forms.ComboBox()
        Me.txtFlaeche = New System.Windows.Forms.TextBox()
        Me.lblFlaeche = New System.Windows.Forms.Label()
        Me.lblVermessen = New System.Windows.Forms.Label()
        Me.cmbVermessung = New System.Windows.Forms.ComboBox()
        Me.lblG = New System.Windows.Forms.Label()
        Me.cmbG = New System.Windows.Forms.ComboBox()
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblBenArt
        '
        Me.lblBenArt.AutoSize = True
        Me.lblBenArt.Location = New System.Drawing.Point(3, 16)
        Me.lblBenArt.Name = "lblBenArt"
        Me.lblBenArt.Size = New System.Drawing.Size(20, 13)
        Me.lblBenArt.TabIndex = 0
        Me.lblBenArt.Text = "Art"
        '
        'cmbART
        '
        Me.cmbART.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbART.FormattingEnabled = True
        Me.cmbART.Location = New System.Drawing.Point(84, 13)
        Me.cmbART.Name = "cmbART"
        Me.cmbART.Size = New System.Drawing.Size(165, 21)
        Me.cmbART.TabIndex = 0
        '
        'lblNU
        '
        Me.lblNU.AutoSize = True
        Me.lblNU.Location = New System.Drawing.Point(3, 43)
        Me.lblNU.Name = "lblNU"
        Me.lblNU.Size = New System.Drawing.Size(47, 13)
        Me.lblNU.TabIndex = 0
        Me.lblNU.Text = "Nutzung"
        '
        'cmbNU
        '
        Me.cmbNU.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNU.FormattingEnabled = True
        Me.cmbNU.Location = New System.Drawing.Point(84, 40)
        Me.cmbNU.Name = "cmbNU"
        Me.cmbNU.Size = New System.Drawing.Size(165, 21)
        Me.cmbNU.TabIndex = 1
        '
        'txtFlaeche
        '
        Me.txtFlaeche.Location = New System.Drawing.Point(84, 67)
        Me.txtFlaeche.Name = "txtFlaeche"
        Me.txtFlaeche.Size = New System.Drawing.Size(110, 20)
        Me.txtFlaeche.TabIndex = 2
        '
        'lblFlaeche
        '
        Me.lblFlaeche.AutoSize = True
        Me.lblFlaeche.Location = New System.Drawing.Point(3, 70)
        Me.lblFlaeche.Name = "lblFlaeche"
        Me.lblFlaeche.Size = New System.Drawing.Size(39, 13)
        Me.lblFlaeche.TabIndex = 0
        Me.lblFlaeche.Text = "Fläche"
        '
        'lblVermessen
        '
        Me.lblVermessen.AutoSize = True
        Me.lblVermessen.Location = New System.Drawing.Point(262, 16)
        Me.lblVermessen.Name = "lblVermessen"
        Me.lblVermessen.Size = New System.Drawing.Size(59, 13)
        Me.lblVermessen.TabIndex = 0
        Me.lblVermessen.Text = "Vermessen"
        '
        'cmbVermessung
        '
        Me.cmbVermessung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVermessung.FormattingEnabled = True
        Me.cmbVermessung.Items.AddRange(New Object() {"", "*"})
        Me.cmbVermessung.Location = New System.Drawing.Point(343, 13)
        Me.cmbVermessung.Name = "cmbVermessung"
        Me.cmbVermessung.Size = New System.Drawing.Size(165, 21)
        Me.cmbVermessung.TabIndex = 3
        '
        'lblG
        '
        Me.lblG.AutoSize = True
        Me.lblG.Location = New System.Drawing.Point(262, 43)
        Me.lblG.Name = "lblG"
        Me.lblG.Size = New System.Drawing.Size(15, 13)
        Me.lblG.TabIndex = 0
        Me.lblG.Text = "G"
        '
        'cmbG
        '
        Me.cmbG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbG.FormattingEnabled = True
        Me.cmbG.Items.AddRange(New Object() {"", "G"})
        Me.cmbG.Location = New System.Drawing.Point(343, 40)
        Me.cmbG.Name = "cmbG"
        Me.cmbG.Size = New System.Drawing.Size(165, 21)
        Me.cmbG.TabIndex = 4
        '
        'errProvider
        '
        Me.errProvider.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.errProvider.ContainerControl = Me
        '
        'ucGSTBenAbschn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtFlaeche)
        Me.Controls.Add(Me.cmbG)
        Me.Controls.Add(Me.cmbNU)
        Me.Controls.Add(Me.lblFlaeche)
        Me.Controls.Add(Me.lblG)
        Me.Controls.Add(Me.lblNU)
        Me.Controls.Add(Me.cmbVermessung)
        Me.Controls.Add(Me.lblVermessen)
        Me.Controls.Add(Me.cmbART)
        Me.Controls.Add(Me.lblBenArt)
        Me.Name = "ucGSTBenAbschn"
        Me.Size = New System.Drawing.Size(511, 95)
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblBenArt As System.Windows.Forms.Label
    Friend WithEvents cmbART As System.Windows.Forms.ComboBox
    Friend WithEvents lblNU As System.Windows.Forms.Label
    Friend WithEvents cmbNU As System.Windows.Forms.ComboBox
    Friend WithEvents txtFlaeche As System.Windows.Forms.TextBox
    Friend WithEvents lblFlaeche As System.Windows.Forms.Label
    Friend WithEvents lblVermessen As System.Windows.Forms.Label
    Friend WithEvents cmbVermessung As System.Windows.Forms.ComboBox
    Friend WithEvents lblG As System.Windows.Forms.Label
    Friend WithEvents cmbG As System.Windows.Forms.ComboBox
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
End Class
