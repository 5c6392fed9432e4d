<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_Uebersicht
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uc_Uebersicht))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.txtUbs_Benennung1 = New System.Windows.Forms.TextBox()
        Me.txtUbs_Benennung2 = New System.Windows.Forms.TextBox()
        Me.txtUbs_Benennung3 = New System.Windows.Forms.TextBox()
        Me.txtUbs_Benennung4 = New System.Windows.Forms.TextBox()
        Me.txtUbs_Benennung5 = New System.Windows.Forms.TextBox()
        Me.txtUbs_Abkuerzung1 = New System.Windows.Forms.TextBox()
        Me.txtUbs_Abkuerzung2 = New System.Windows.Forms.TextBox()
        Me.txtUbs_Abkuerzung3 = New System.Windows.Forms.TextBox()
        Me.txtUbs_Abkuerzung4 = New System.Windows.Forms.TextBox()
        Me.txtUbs_Abkuerzung5 = New System.Windows.Forms.TextBox()
        Me.txtUbs_Flaeche1 = New System.Windows.Forms.TextBox()
        Me.txtUbs_Flaeche2 = New System.Windows.Forms.TextBox()
        Me.txtUbs_Flaeche3 = New System.Windows.Forms.TextBox()
        Me.txtUbs_Flaeche4 = New System.Windows.Forms.TextBox()
        Me.txtUbs_Flaeche5 = New System.Windows.Forms.TextBox()
        Me.txtUbs_Raumhoehe1 = New System.Windows.Forms.TextBox()
        Me.txtUbs_Raumhoehe2 = New System.Windows.Forms.TextBox()
        Me.txtUbs_Raumhoehe3 = New System.Windows.Forms.TextBox()
        Me.txtUbs_Raumhoehe4 = New System.Windows.Forms.TextBox()
        Me.txtUbs_Raumhoehe5 = New System.Windows.Forms.TextBox()
        Me.txtUbs_SummeFlaeche = New System.Windows.Forms.TextBox()
        Me.txtUbs_AnzahlEinzelGeb = New System.Windows.Forms.TextBox()
        Me.txtUbs_durchRH = New System.Windows.Forms.TextBox()
        Me.cmnuPrint = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmnuPrint.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.ContextMenuStrip = Me.cmnuPrint
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(692, 1031)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'txtUbs_Benennung1
        '
        Me.txtUbs_Benennung1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUbs_Benennung1.BackColor = System.Drawing.Color.White
        Me.txtUbs_Benennung1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUbs_Benennung1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUbs_Benennung1.Location = New System.Drawing.Point(11, 71)
        Me.txtUbs_Benennung1.Margin = New System.Windows.Forms.Padding(1)
        Me.txtUbs_Benennung1.Name = "txtUbs_Benennung1"
        Me.txtUbs_Benennung1.ReadOnly = True
        Me.txtUbs_Benennung1.Size = New System.Drawing.Size(185, 14)
        Me.txtUbs_Benennung1.TabIndex = 1
        '
        'txtUbs_Benennung2
        '
        Me.txtUbs_Benennung2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUbs_Benennung2.BackColor = System.Drawing.Color.White
        Me.txtUbs_Benennung2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUbs_Benennung2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUbs_Benennung2.Location = New System.Drawing.Point(11, 93)
        Me.txtUbs_Benennung2.Margin = New System.Windows.Forms.Padding(1)
        Me.txtUbs_Benennung2.Name = "txtUbs_Benennung2"
        Me.txtUbs_Benennung2.ReadOnly = True
        Me.txtUbs_Benennung2.Size = New System.Drawing.Size(185, 14)
        Me.txtUbs_Benennung2.TabIndex = 2
        '
        'txtUbs_Benennung3
        '
        Me.txtUbs_Benennung3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUbs_Benennung3.BackColor = System.Drawing.Color.White
        Me.txtUbs_Benennung3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUbs_Benennung3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUbs_Benennung3.Location = New System.Drawing.Point(11, 115)
        Me.txtUbs_Benennung3.Margin = New System.Windows.Forms.Padding(1)
        Me.txtUbs_Benennung3.Name = "txtUbs_Benennung3"
        Me.txtUbs_Benennung3.ReadOnly = True
        Me.txtUbs_Benennung3.Size = New System.Drawing.Size(185, 14)
        Me.txtUbs_Benennung3.TabIndex = 3
        '
        'txtUbs_Benennung4
        '
        Me.txtUbs_Benennung4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUbs_Benennung4.BackColor = System.Drawing.Color.White
        Me.txtUbs_Benennung4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUbs_Benennung4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUbs_Benennung4.Location = New System.Drawing.Point(11, 137)
        Me.txtUbs_Benennung4.Margin = New System.Windows.Forms.Padding(1)
        Me.txtUbs_Benennung4.Name = "txtUbs_Benennung4"
        Me.txtUbs_Benennung4.ReadOnly = True
        Me.txtUbs_Benennung4.Size = New System.Drawing.Size(185, 14)
        Me.txtUbs_Benennung4.TabIndex = 4
        '
        'txtUbs_Benennung5
        '
        Me.txtUbs_Benennung5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUbs_Benennung5.BackColor = System.Drawing.Color.White
        Me.txtUbs_Benennung5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUbs_Benennung5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUbs_Benennung5.Location = New System.Drawing.Point(11, 159)
        Me.txtUbs_Benennung5.Margin = New System.Windows.Forms.Padding(1)
        Me.txtUbs_Benennung5.Name = "txtUbs_Benennung5"
        Me.txtUbs_Benennung5.ReadOnly = True
        Me.txtUbs_Benennung5.Size = New System.Drawing.Size(185, 14)
        Me.txtUbs_Benennung5.TabIndex = 5
        '
        'txtUbs_Abkuerzung1
        '
        Me.txtUbs_Abkuerzung1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUbs_Abkuerzung1.BackColor = System.Drawing.Color.White
        Me.txtUbs_Abkuerzung1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUbs_Abkuerzung1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUbs_Abkuerzung1.Location = New System.Drawing.Point(213, 71)
        Me.txtUbs_Abkuerzung1.Margin = New System.Windows.Forms.Padding(1)
        Me.txtUbs_Abkuerzung1.Name = "txtUbs_Abkuerzung1"
        Me.txtUbs_Abkuerzung1.ReadOnly = True
        Me.txtUbs_Abkuerzung1.Size = New System.Drawing.Size(81, 14)
        Me.txtUbs_Abkuerzung1.TabIndex = 6
        Me.txtUbs_Abkuerzung1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtUbs_Abkuerzung2
        '
        Me.txtUbs_Abkuerzung2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUbs_Abkuerzung2.BackColor = System.Drawing.Color.White
        Me.txtUbs_Abkuerzung2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUbs_Abkuerzung2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUbs_Abkuerzung2.Location = New System.Drawing.Point(213, 93)
        Me.txtUbs_Abkuerzung2.Margin = New System.Windows.Forms.Padding(1)
        Me.txtUbs_Abkuerzung2.Name = "txtUbs_Abkuerzung2"
        Me.txtUbs_Abkuerzung2.ReadOnly = True
        Me.txtUbs_Abkuerzung2.Size = New System.Drawing.Size(81, 14)
        Me.txtUbs_Abkuerzung2.TabIndex = 7
        Me.txtUbs_Abkuerzung2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtUbs_Abkuerzung3
        '
        Me.txtUbs_Abkuerzung3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUbs_Abkuerzung3.BackColor = System.Drawing.Color.White
        Me.txtUbs_Abkuerzung3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUbs_Abkuerzung3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUbs_Abkuerzung3.Location = New System.Drawing.Point(213, 115)
        Me.txtUbs_Abkuerzung3.Margin = New System.Windows.Forms.Padding(1)
        Me.txtUbs_Abkuerzung3.Name = "txtUbs_Abkuerzung3"
        Me.txtUbs_Abkuerzung3.ReadOnly = True
        Me.txtUbs_Abkuerzung3.Size = New System.Drawing.Size(81, 14)
        Me.txtUbs_Abkuerzung3.TabIndex = 8
        Me.txtUbs_Abkuerzung3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtUbs_Abkuerzung4
        '
        Me.txtUbs_Abkuerzung4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUbs_Abkuerzung4.BackColor = System.Drawing.Color.White
        Me.txtUbs_Abkuerzung4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUbs_Abkuerzung4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUbs_Abkuerzung4.Location = New System.Drawing.Point(213, 137)
        Me.txtUbs_Abkuerzung4.Margin = New System.Windows.Forms.Padding(1)
        Me.txtUbs_Abkuerzung4.Name = "txtUbs_Abkuerzung4"
        Me.txtUbs_Abkuerzung4.ReadOnly = True
        Me.txtUbs_Abkuerzung4.Size = New System.Drawing.Size(81, 14)
        Me.txtUbs_Abkuerzung4.TabIndex = 9
        Me.txtUbs_Abkuerzung4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtUbs_Abkuerzung5
        '
        Me.txtUbs_Abkuerzung5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUbs_Abkuerzung5.BackColor = System.Drawing.Color.White
        Me.txtUbs_Abkuerzung5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUbs_Abkuerzung5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUbs_Abkuerzung5.Location = New System.Drawing.Point(213, 159)
        Me.txtUbs_Abkuerzung5.Margin = New System.Windows.Forms.Padding(1)
        Me.txtUbs_Abkuerzung5.Name = "txtUbs_Abkuerzung5"
        Me.txtUbs_Abkuerzung5.ReadOnly = True
        Me.txtUbs_Abkuerzung5.Size = New System.Drawing.Size(81, 14)
        Me.txtUbs_Abkuerzung5.TabIndex = 10
        Me.txtUbs_Abkuerzung5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtUbs_Flaeche1
        '
        Me.txtUbs_Flaeche1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUbs_Flaeche1.BackColor = System.Drawing.Color.White
        Me.txtUbs_Flaeche1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUbs_Flaeche1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUbs_Flaeche1.Location = New System.Drawing.Point(305, 71)
        Me.txtUbs_Flaeche1.Margin = New System.Windows.Forms.Padding(1)
        Me.txtUbs_Flaeche1.Name = "txtUbs_Flaeche1"
        Me.txtUbs_Flaeche1.ReadOnly = True
        Me.txtUbs_Flaeche1.Size = New System.Drawing.Size(198, 14)
        Me.txtUbs_Flaeche1.TabIndex = 11
        Me.txtUbs_Flaeche1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUbs_Flaeche2
        '
        Me.txtUbs_Flaeche2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUbs_Flaeche2.BackColor = System.Drawing.Color.White
        Me.txtUbs_Flaeche2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUbs_Flaeche2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUbs_Flaeche2.Location = New System.Drawing.Point(305, 93)
        Me.txtUbs_Flaeche2.Margin = New System.Windows.Forms.Padding(1)
        Me.txtUbs_Flaeche2.Name = "txtUbs_Flaeche2"
        Me.txtUbs_Flaeche2.ReadOnly = True
        Me.txtUbs_Flaeche2.Size = New System.Drawing.Size(198, 14)
        Me.txtUbs_Flaeche2.TabIndex = 12
        Me.txtUbs_Flaeche2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUbs_Flaeche3
        '
        Me.txtUbs_Flaeche3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUbs_Flaeche3.BackColor = System.Drawing.Color.White
        Me.txtUbs_Flaeche3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUbs_Flaeche3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUbs_Flaeche3.Location = New System.Drawing.Point(305, 115)
        Me.txtUbs_Flaeche3.Margin = New System.Windows.Forms.Padding(1)
        Me.txtUbs_Flaeche3.Name = "txtUbs_Flaeche3"
        Me.txtUbs_Flaeche3.ReadOnly = True
        Me.txtUbs_Flaeche3.Size = New System.Drawing.Size(198, 14)
        Me.txtUbs_Flaeche3.TabIndex = 13
        Me.txtUbs_Flaeche3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUbs_Flaeche4
        '
        Me.txtUbs_Flaeche4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUbs_Flaeche4.BackColor = System.Drawing.Color.White
        Me.txtUbs_Flaeche4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUbs_Flaeche4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUbs_Flaeche4.Location = New System.Drawing.Point(305, 137)
        Me.txtUbs_Flaeche4.Margin = New System.Windows.Forms.Padding(1)
        Me.txtUbs_Flaeche4.Name = "txtUbs_Flaeche4"
        Me.txtUbs_Flaeche4.ReadOnly = True
        Me.txtUbs_Flaeche4.Size = New System.Drawing.Size(198, 14)
        Me.txtUbs_Flaeche4.TabIndex = 14
        Me.txtUbs_Flaeche4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUbs_Flaeche5
        '
        Me.txtUbs_Flaeche5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUbs_Flaeche5.BackColor = System.Drawing.Color.White
        Me.txtUbs_Flaeche5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUbs_Flaeche5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUbs_Flaeche5.Location = New System.Drawing.Point(305, 159)
        Me.txtUbs_Flaeche5.Margin = New System.Windows.Forms.Padding(1)
        Me.txtUbs_Flaeche5.Name = "txtUbs_Flaeche5"
        Me.txtUbs_Flaeche5.ReadOnly = True
        Me.txtUbs_Flaeche5.Size = New System.Drawing.Size(198, 14)
        Me.txtUbs_Flaeche5.TabIndex = 15
        Me.txtUbs_Flaeche5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUbs_Raumhoehe1
        '
        Me.txtUbs_Raumhoehe1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUbs_Raumhoehe1.BackColor = System.Drawing.Color.White
        Me.txtUbs_Raumhoehe1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUbs_Raumhoehe1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUbs_Raumhoehe1.Location = New System.Drawing.Point(551, 71)
        Me.txtUbs_Raumhoehe1.Margin = New System.Windows.Forms.Padding(1)
        Me.txtUbs_Raumhoehe1.Name = "txtUbs_Raumhoehe1"
        Me.txtUbs_Raumhoehe1.ReadOnly = True
        Me.txtUbs_Raumhoehe1.Size = New System.Drawing.Size(109, 14)
        Me.txtUbs_Raumhoehe1.TabIndex = 16
        Me.txtUbs_Raumhoehe1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUbs_Raumhoehe2
        '
        Me.txtUbs_Raumhoehe2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUbs_Raumhoehe2.BackColor = System.Drawing.Color.White
        Me.txtUbs_Raumhoehe2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUbs_Raumhoehe2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUbs_Raumhoehe2.Location = New System.Drawing.Point(551, 93)
        Me.txtUbs_Raumhoehe2.Margin = New System.Windows.Forms.Padding(1)
        Me.txtUbs_Raumhoehe2.Name = "txtUbs_Raumhoehe2"
        Me.txtUbs_Raumhoehe2.ReadOnly = True
        Me.txtUbs_Raumhoehe2.Size = New System.Drawing.Size(109, 14)
        Me.txtUbs_Raumhoehe2.TabIndex = 17
        Me.txtUbs_Raumhoehe2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUbs_Raumhoehe3
        '
        Me.txtUbs_Raumhoehe3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUbs_Raumhoehe3.BackColor = System.Drawing.Color.White
        Me.txtUbs_Raumhoehe3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUbs_Raumhoehe3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUbs_Raumhoehe3.Location = New System.Drawing.Point(551, 115)
        Me.txtUbs_Raumhoehe3.Margin = New System.Windows.Forms.Padding(1)
        Me.txtUbs_Raumhoehe3.Name = "txtUbs_Raumhoehe3"
        Me.txtUbs_Raumhoehe3.ReadOnly = True
        Me.txtUbs_Raumhoehe3.Size = New System.Drawing.Size(109, 14)
        Me.txtUbs_Raumhoehe3.TabIndex = 18
        Me.txtUbs_Raumhoehe3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUbs_Raumhoehe4
        '
        Me.txtUbs_Raumhoehe4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUbs_Raumhoehe4.BackColor = System.Drawing.Color.White
        Me.txtUbs_Raumhoehe4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUbs_Raumhoehe4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUbs_Raumhoehe4.Location = New System.Drawing.Point(551, 137)
        Me.txtUbs_Raumhoehe4.Margin = New System.Windows.Forms.Padding(1)
        Me.txtUbs_Raumhoehe4.Name = "txtUbs_Raumhoehe4"
        Me.txtUbs_Raumhoehe4.ReadOnly = True
        Me.txtUbs_Raumhoehe4.Size = New System.Drawing.Size(109, 14)
        Me.txtUbs_Raumhoehe4.TabIndex = 19
        Me.txtUbs_Raumhoehe4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUbs_Raumhoehe5
        '
        Me.txtUbs_Raumhoehe5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUbs_Raumhoehe5.BackColor = System.Drawing.Color.White
        Me.txtUbs_Raumhoehe5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUbs_Raumhoehe5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUbs_Raumhoehe5.Location = New System.Drawing.Point(551, 159)
        Me.txtUbs_Raumhoehe5.Margin = New System.Windows.Forms.Padding(1)
        Me.txtUbs_Raumhoehe5.Name = "txtUbs_Raumhoehe5"
        Me.txtUbs_Raumhoehe5.ReadOnly = True
        Me.txtUbs_Raumhoehe5.Size = New System.Drawing.Size(109, 14)
        Me.txtUbs_Raumhoehe5.TabIndex = 20
        Me.txtUbs_Raumhoehe5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUbs_SummeFlaeche
        '
        Me.txtUbs_SummeFlaeche.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUbs_SummeFlaeche.BackColor = System.Drawing.Color.White
        Me.txtUbs_SummeFlaeche.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUbs_SummeFlaeche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUbs_SummeFlaeche.Location = New System.Drawing.Point(437, 201)
        Me.txtUbs_SummeFlaeche.Margin = New System.Windows.Forms.Padding(1)
        Me.txtUbs_SummeFlaeche.Name = "txtUbs_SummeFlaeche"
        Me.txtUbs_SummeFlaeche.ReadOnly = True
        Me.txtUbs_SummeFlaeche.Size = New System.Drawing.Size(76, 14)
        Me.txtUbs_SummeFlaeche.TabIndex = 21
        Me.txtUbs_SummeFlaeche.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUbs_AnzahlEinzelGeb
        '
        Me.txtUbs_AnzahlEinzelGeb.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUbs_AnzahlEinzelGeb.BackColor = System.Drawing.Color.White
        Me.txtUbs_AnzahlEinzelGeb.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUbs_AnzahlEinzelGeb.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUbs_AnzahlEinzelGeb.Location = New System.Drawing.Point(437, 224)
        Me.txtUbs_AnzahlEinzelGeb.Margin = New System.Windows.Forms.Padding(8)
        Me.txtUbs_AnzahlEinzelGeb.Name = "txtUbs_AnzahlEinzelGeb"
        Me.txtUbs_AnzahlEinzelGeb.ReadOnly = True
        Me.txtUbs_AnzahlEinzelGeb.Size = New System.Drawing.Size(102, 14)
        Me.txtUbs_AnzahlEinzelGeb.TabIndex = 22
        Me.txtUbs_AnzahlEinzelGeb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUbs_durchRH
        '
        Me.txtUbs_durchRH.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUbs_durchRH.BackColor = System.Drawing.Color.White
        Me.txtUbs_durchRH.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUbs_durchRH.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUbs_durchRH.Location = New System.Drawing.Point(359, 1014)
        Me.txtUbs_durchRH.Name = "txtUbs_durchRH"
        Me.txtUbs_durchRH.ReadOnly = True
        Me.txtUbs_durchRH.Size = New System.Drawing.Size(73, 14)
        Me.txtUbs_durchRH.TabIndex = 23
        '
        'cmnuPrint
        '
        Me.cmnuPrint.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrint})
        Me.cmnuPrint.Name = "cmnuPrint"
        Me.cmnuPrint.Size = New System.Drawing.Size(125, 26)
        '
        'mnuPrint
        '
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(124, 22)
        Me.mnuPrint.Text = "Drucken"
        '
        'uc_Uebersicht
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.txtUbs_AnzahlEinzelGeb)
        Me.Controls.Add(Me.txtUbs_SummeFlaeche)
        Me.Controls.Add(Me.txtUbs_Raumhoehe3)
        Me.Controls.Add(Me.txtUbs_Benennung1)
        Me.Controls.Add(Me.txtUbs_durchRH)
        Me.Controls.Add(Me.txtUbs_Raumhoehe2)
        Me.Controls.Add(Me.txtUbs_Raumhoehe5)
        Me.Controls.Add(Me.txtUbs_Raumhoehe4)
        Me.Controls.Add(Me.txtUbs_Raumhoehe1)
        Me.Controls.Add(Me.txtUbs_Flaeche5)
        Me.Controls.Add(Me.txtUbs_Flaeche4)
        Me.Controls.Add(Me.txtUbs_Flaeche3)
        Me.Controls.Add(Me.txtUbs_Flaeche2)
        Me.Controls.Add(Me.txtUbs_Flaeche1)
        Me.Controls.Add(Me.txtUbs_Abkuerzung5)
        Me.Controls.Add(Me.txtUbs_Abkuerzung4)
        Me.Controls.Add(Me.txtUbs_Abkuerzung3)
        Me.Controls.Add(Me.txtUbs_Abkuerzung2)
        Me.Controls.Add(Me.txtUbs_Abkuerzung1)
        Me.Controls.Add(Me.txtUbs_Benennung5)
        Me.Controls.Add(Me.txtUbs_Benennung3)
        Me.Controls.Add(Me.txtUbs_Benennung4)
        Me.Controls.Add(Me.txtUbs_Benennung2)
        Me.Controls.Add(Me.PictureBox1)
        Me.MinimumSize = New System.Drawing.Size(692, 500)
        Me.Name = "uc_Uebersicht"
        Me.Size = New System.Drawing.Size(692, 1031)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmnuPrint.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents txtUbs_Benennung1 As TextBox
    Friend WithEvents txtUbs_Benennung2 As TextBox
    Friend WithEvents txtUbs_Benennung3 As TextBox
    Friend WithEvents txtUbs_Benennung4 As TextBox
    Friend WithEvents txtUbs_Benennung5 As TextBox
    Friend WithEvents txtUbs_Abkuerzung1 As TextBox
    Friend WithEvents txtUbs_Abkuerzung2 As TextBox
    Friend WithEvents txtUbs_Abkuerzung3 As TextBox
    Friend WithEvents txtUbs_Abkuerzung4 As TextBox
    Friend WithEvents txtUbs_Abkuerzung5 As TextBox
    Friend WithEvents txtUbs_Flaeche1 As TextBox
    Friend WithEvents txtUbs_Flaeche2 As TextBox
    Friend WithEvents txtUbs_Flaeche3 As TextBox
    Friend WithEvents txtUbs_Flaeche4 As TextBox
    Friend WithEvents txtUbs_Flaeche5 As TextBox
    Friend WithEvents txtUbs_Raumhoehe1 As TextBox
    Friend WithEvents txtUbs_Raumhoehe2 As TextBox
    Friend WithEvents txtUbs_Raumhoehe3 As TextBox
    Friend WithEvents txtUbs_Raumhoehe4 As TextBox
    Friend WithEvents txtUbs_Raumhoehe5 As TextBox
    Friend WithEvents txtUbs_SummeFlaeche As TextBox
    Friend WithEvents txtUbs_AnzahlEinzelGeb As TextBox
    Friend WithEvents txtUbs_durchRH As TextBox
    Friend WithEvents cmnuPrint As ContextMenuStrip
    Friend WithEvents mnuPrint As ToolStripMenuItem
End Class
