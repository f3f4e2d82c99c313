<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmParam
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents TxtLimite1 As System.Windows.Forms.TextBox
	Public WithEvents ChkLimite1 As System.Windows.Forms.CheckBox
	Public WithEvents ChkLimite0 As System.Windows.Forms.CheckBox
	Public WithEvents TxtLimite0 As System.Windows.Forms.TextBox
	Public WithEvents ChkParam3 As System.Windows.Forms.CheckBox
	Public WithEvents TxtTitre4 As System.Windows.Forms.TextBox
	Public WithEvents TxtTitre3 As System.Windows.Forms.TextBox
	Public WithEvents TxtTitre2 As System.Windows.Forms.TextBox
	Public WithEvents TxtTitre1 As System.Windows.Forms.TextBox
	Public WithEvents TxtTitre0 As System.Windows.Forms.TextBox
	Public WithEvents ChkParam2 As System.Windows.Forms.CheckBox
	Public WithEvents ChkParam0 As System.Windows.Forms.CheckBox
	Public WithEvents RdbType5 As System.Windows.Forms.RadioButton
	Public WithEvents ChkParam1 As System.Windows.Forms.CheckBox
	Public WithEvents RdbType4 As System.Windows.Forms.RadioButton
	Public WithEvents RdbType3 As System.Windows.Forms.RadioButton
	Public WithEvents RdbType2 As System.Windows.Forms.RadioButton
	Public WithEvents RdbType1 As System.Windows.Forms.RadioButton
	Public WithEvents RdbType0 As System.Windows.Forms.RadioButton
	Public WithEvents FraType As System.Windows.Forms.GroupBox
	Public WithEvents LblTitre4 As System.Windows.Forms.Label
	Public WithEvents LblTitre3 As System.Windows.Forms.Label
	Public WithEvents LblTitre2 As System.Windows.Forms.Label
	Public WithEvents LblTitre1 As System.Windows.Forms.Label
	Public WithEvents LblTitre0 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmParam))
        Me.TxtLimite1 = New System.Windows.Forms.TextBox()
        Me.ChkLimite1 = New System.Windows.Forms.CheckBox()
        Me.ChkLimite0 = New System.Windows.Forms.CheckBox()
        Me.TxtLimite0 = New System.Windows.Forms.TextBox()
        Me.ChkParam3 = New System.Windows.Forms.CheckBox()
        Me.TxtTitre4 = New System.Windows.Forms.TextBox()
        Me.TxtTitre3 = New System.Windows.Forms.TextBox()
        Me.TxtTitre2 = New System.Windows.Forms.TextBox()
        Me.TxtTitre1 = New System.Windows.Forms.TextBox()
        Me.TxtTitre0 = New System.Windows.Forms.TextBox()
        Me.ChkParam2 = New System.Windows.Forms.CheckBox()
        Me.ChkParam0 = New System.Windows.Forms.CheckBox()
        Me.FraType = New System.Windows.Forms.GroupBox()
        Me.RdbType6 = New System.Windows.Forms.RadioButton()
        Me.Fra3D = New System.Windows.Forms.GroupBox()
        Me.lblDepth = New System.Windows.Forms.Label()
        Me.udDepth = New System.Windows.Forms.NumericUpDown()
        Me.ChkParam1 = New System.Windows.Forms.CheckBox()
        Me.lblRotation = New System.Windows.Forms.Label()
        Me.udRotation = New System.Windows.Forms.NumericUpDown()
        Me.lblElevation = New System.Windows.Forms.Label()
        Me.udElevation = New System.Windows.Forms.NumericUpDown()
        Me.RdbType5 = New System.Windows.Forms.RadioButton()
        Me.RdbType4 = New System.Windows.Forms.RadioButton()
        Me.RdbType3 = New System.Windows.Forms.RadioButton()
        Me.RdbType2 = New System.Windows.Forms.RadioButton()
        Me.RdbType1 = New System.Windows.Forms.RadioButton()
        Me.RdbType0 = New System.Windows.Forms.RadioButton()
        Me.LblTitre4 = New System.Windows.Forms.Label()
        Me.LblTitre3 = New System.Windows.Forms.Label()
        Me.LblTitre2 = New System.Windows.Forms.Label()
        Me.LblTitre1 = New System.Windows.Forms.Label()
        Me.LblTitre0 = New System.Windows.Forms.Label()
        Me.CmdAN = New System.Windows.Forms.Button()
        Me.CmdVA = New System.Windows.Forms.Button()
        Me.ChkParam4 = New System.Windows.Forms.CheckBox()
        Me.FraType.SuspendLayout()
        Me.Fra3D.SuspendLayout()
        CType(Me.udDepth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udRotation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udElevation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtLimite1
        '
        Me.TxtLimite1.AcceptsReturn = True
        Me.TxtLimite1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLimite1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtLimite1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtLimite1.Location = New System.Drawing.Point(344, 104)
        Me.TxtLimite1.MaxLength = 0
        Me.TxtLimite1.Name = "TxtLimite1"
        Me.TxtLimite1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtLimite1.Size = New System.Drawing.Size(57, 20)
        Me.TxtLimite1.TabIndex = 30
        Me.TxtLimite1.Text = "Text1"
        '
        'ChkLimite1
        '
        Me.ChkLimite1.BackColor = System.Drawing.SystemColors.Control
        Me.ChkLimite1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkLimite1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkLimite1.Location = New System.Drawing.Point(160, 96)
        Me.ChkLimite1.Name = "ChkLimite1"
        Me.ChkLimite1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkLimite1.Size = New System.Drawing.Size(177, 25)
        Me.ChkLimite1.TabIndex = 29
        Me.ChkLimite1.Text = "Limiter"
        Me.ChkLimite1.UseVisualStyleBackColor = False
        '
        'ChkLimite0
        '
        Me.ChkLimite0.BackColor = System.Drawing.SystemColors.Control
        Me.ChkLimite0.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkLimite0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkLimite0.Location = New System.Drawing.Point(160, 64)
        Me.ChkLimite0.Name = "ChkLimite0"
        Me.ChkLimite0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkLimite0.Size = New System.Drawing.Size(177, 25)
        Me.ChkLimite0.TabIndex = 28
        Me.ChkLimite0.Text = "Limiter"
        Me.ChkLimite0.UseVisualStyleBackColor = False
        '
        'TxtLimite0
        '
        Me.TxtLimite0.AcceptsReturn = True
        Me.TxtLimite0.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLimite0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtLimite0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtLimite0.Location = New System.Drawing.Point(344, 72)
        Me.TxtLimite0.MaxLength = 0
        Me.TxtLimite0.Name = "TxtLimite0"
        Me.TxtLimite0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtLimite0.Size = New System.Drawing.Size(57, 20)
        Me.TxtLimite0.TabIndex = 27
        Me.TxtLimite0.Text = "Text1"
        '
        'ChkParam3
        '
        Me.ChkParam3.BackColor = System.Drawing.SystemColors.Control
        Me.ChkParam3.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkParam3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkParam3.Location = New System.Drawing.Point(160, 40)
        Me.ChkParam3.Name = "ChkParam3"
        Me.ChkParam3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkParam3.Size = New System.Drawing.Size(177, 17)
        Me.ChkParam3.TabIndex = 26
        Me.ChkParam3.Text = "Voir les étiquettes de valeurs"
        Me.ChkParam3.UseVisualStyleBackColor = False
        '
        'TxtTitre4
        '
        Me.TxtTitre4.AcceptsReturn = True
        Me.TxtTitre4.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTitre4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTitre4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTitre4.Location = New System.Drawing.Point(608, 200)
        Me.TxtTitre4.MaxLength = 0
        Me.TxtTitre4.Name = "TxtTitre4"
        Me.TxtTitre4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTitre4.Size = New System.Drawing.Size(33, 20)
        Me.TxtTitre4.TabIndex = 25
        '
        'TxtTitre3
        '
        Me.TxtTitre3.AcceptsReturn = True
        Me.TxtTitre3.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTitre3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTitre3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTitre3.Location = New System.Drawing.Point(424, 168)
        Me.TxtTitre3.MaxLength = 0
        Me.TxtTitre3.Name = "TxtTitre3"
        Me.TxtTitre3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTitre3.Size = New System.Drawing.Size(257, 20)
        Me.TxtTitre3.TabIndex = 22
        '
        'TxtTitre2
        '
        Me.TxtTitre2.AcceptsReturn = True
        Me.TxtTitre2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTitre2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTitre2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTitre2.Location = New System.Drawing.Point(424, 128)
        Me.TxtTitre2.MaxLength = 0
        Me.TxtTitre2.Name = "TxtTitre2"
        Me.TxtTitre2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTitre2.Size = New System.Drawing.Size(257, 20)
        Me.TxtTitre2.TabIndex = 21
        '
        'TxtTitre1
        '
        Me.TxtTitre1.AcceptsReturn = True
        Me.TxtTitre1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTitre1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTitre1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTitre1.Location = New System.Drawing.Point(424, 88)
        Me.TxtTitre1.MaxLength = 0
        Me.TxtTitre1.Name = "TxtTitre1"
        Me.TxtTitre1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTitre1.Size = New System.Drawing.Size(257, 20)
        Me.TxtTitre1.TabIndex = 20
        '
        'TxtTitre0
        '
        Me.TxtTitre0.AcceptsReturn = True
        Me.TxtTitre0.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTitre0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTitre0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTitre0.Location = New System.Drawing.Point(424, 48)
        Me.TxtTitre0.MaxLength = 0
        Me.TxtTitre0.Name = "TxtTitre0"
        Me.TxtTitre0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTitre0.Size = New System.Drawing.Size(257, 20)
        Me.TxtTitre0.TabIndex = 16
        '
        'ChkParam2
        '
        Me.ChkParam2.BackColor = System.Drawing.SystemColors.Control
        Me.ChkParam2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkParam2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkParam2.Location = New System.Drawing.Point(160, 8)
        Me.ChkParam2.Name = "ChkParam2"
        Me.ChkParam2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkParam2.Size = New System.Drawing.Size(161, 17)
        Me.ChkParam2.TabIndex = 10
        Me.ChkParam2.Text = "Voir les bords des graphes"
        Me.ChkParam2.UseVisualStyleBackColor = False
        '
        'ChkParam0
        '
        Me.ChkParam0.BackColor = System.Drawing.SystemColors.Control
        Me.ChkParam0.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkParam0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkParam0.Location = New System.Drawing.Point(424, 8)
        Me.ChkParam0.Name = "ChkParam0"
        Me.ChkParam0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkParam0.Size = New System.Drawing.Size(109, 17)
        Me.ChkParam0.TabIndex = 8
        Me.ChkParam0.Text = "Voir la légende"
        Me.ChkParam0.UseVisualStyleBackColor = False
        '
        'FraType
        '
        Me.FraType.BackColor = System.Drawing.SystemColors.Control
        Me.FraType.Controls.Add(Me.RdbType6)
        Me.FraType.Controls.Add(Me.Fra3D)
        Me.FraType.Controls.Add(Me.RdbType5)
        Me.FraType.Controls.Add(Me.RdbType4)
        Me.FraType.Controls.Add(Me.RdbType3)
        Me.FraType.Controls.Add(Me.RdbType2)
        Me.FraType.Controls.Add(Me.RdbType1)
        Me.FraType.Controls.Add(Me.RdbType0)
        Me.FraType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraType.Location = New System.Drawing.Point(8, 8)
        Me.FraType.Name = "FraType"
        Me.FraType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraType.Size = New System.Drawing.Size(146, 336)
        Me.FraType.TabIndex = 2
        Me.FraType.TabStop = False
        Me.FraType.Text = "Type"
        '
        'RdbType6
        '
        Me.RdbType6.BackColor = System.Drawing.SystemColors.Control
        Me.RdbType6.Cursor = System.Windows.Forms.Cursors.Default
        Me.RdbType6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RdbType6.Location = New System.Drawing.Point(8, 49)
        Me.RdbType6.Name = "RdbType6"
        Me.RdbType6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RdbType6.Size = New System.Drawing.Size(105, 17)
        Me.RdbType6.TabIndex = 25
        Me.RdbType6.TabStop = True
        Me.RdbType6.Text = "Escaliers"
        Me.RdbType6.UseVisualStyleBackColor = False
        '
        'Fra3D
        '
        Me.Fra3D.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Fra3D.Controls.Add(Me.lblDepth)
        Me.Fra3D.Controls.Add(Me.udDepth)
        Me.Fra3D.Controls.Add(Me.ChkParam1)
        Me.Fra3D.Controls.Add(Me.lblRotation)
        Me.Fra3D.Controls.Add(Me.udRotation)
        Me.Fra3D.Controls.Add(Me.lblElevation)
        Me.Fra3D.Controls.Add(Me.udElevation)
        Me.Fra3D.Location = New System.Drawing.Point(8, 192)
        Me.Fra3D.Name = "Fra3D"
        Me.Fra3D.Size = New System.Drawing.Size(131, 135)
        Me.Fra3D.TabIndex = 24
        Me.Fra3D.TabStop = False
        '
        'lblDepth
        '
        Me.lblDepth.Location = New System.Drawing.Point(8, 40)
        Me.lblDepth.Name = "lblDepth"
        Me.lblDepth.Size = New System.Drawing.Size(66, 16)
        Me.lblDepth.TabIndex = 6
        Me.lblDepth.Text = "Depth"
        '
        'udDepth
        '
        Me.udDepth.Location = New System.Drawing.Point(80, 40)
        Me.udDepth.Name = "udDepth"
        Me.udDepth.Size = New System.Drawing.Size(40, 20)
        Me.udDepth.TabIndex = 5
        '
        'ChkParam1
        '
        Me.ChkParam1.BackColor = System.Drawing.SystemColors.Control
        Me.ChkParam1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkParam1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkParam1.Location = New System.Drawing.Point(6, 17)
        Me.ChkParam1.Name = "ChkParam1"
        Me.ChkParam1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkParam1.Size = New System.Drawing.Size(87, 17)
        Me.ChkParam1.TabIndex = 9
        Me.ChkParam1.Text = "3D"
        Me.ChkParam1.UseVisualStyleBackColor = False
        '
        'lblRotation
        '
        Me.lblRotation.Location = New System.Drawing.Point(8, 104)
        Me.lblRotation.Name = "lblRotation"
        Me.lblRotation.Size = New System.Drawing.Size(66, 16)
        Me.lblRotation.TabIndex = 4
        Me.lblRotation.Text = "Rot."
        '
        'udRotation
        '
        Me.udRotation.Location = New System.Drawing.Point(80, 104)
        Me.udRotation.Name = "udRotation"
        Me.udRotation.Size = New System.Drawing.Size(40, 20)
        Me.udRotation.TabIndex = 3
        '
        'lblElevation
        '
        Me.lblElevation.Location = New System.Drawing.Point(8, 72)
        Me.lblElevation.Name = "lblElevation"
        Me.lblElevation.Size = New System.Drawing.Size(66, 16)
        Me.lblElevation.TabIndex = 2
        Me.lblElevation.Text = "Elev."
        '
        'udElevation
        '
        Me.udElevation.Location = New System.Drawing.Point(80, 72)
        Me.udElevation.Name = "udElevation"
        Me.udElevation.Size = New System.Drawing.Size(40, 20)
        Me.udElevation.TabIndex = 1
        '
        'RdbType5
        '
        Me.RdbType5.BackColor = System.Drawing.SystemColors.Control
        Me.RdbType5.Cursor = System.Windows.Forms.Cursors.Default
        Me.RdbType5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RdbType5.Location = New System.Drawing.Point(8, 174)
        Me.RdbType5.Name = "RdbType5"
        Me.RdbType5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RdbType5.Size = New System.Drawing.Size(105, 17)
        Me.RdbType5.TabIndex = 23
        Me.RdbType5.TabStop = True
        Me.RdbType5.Text = "Pareto"
        Me.RdbType5.UseVisualStyleBackColor = False
        '
        'RdbType4
        '
        Me.RdbType4.BackColor = System.Drawing.SystemColors.Control
        Me.RdbType4.Cursor = System.Windows.Forms.Cursors.Default
        Me.RdbType4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RdbType4.Location = New System.Drawing.Point(8, 149)
        Me.RdbType4.Name = "RdbType4"
        Me.RdbType4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RdbType4.Size = New System.Drawing.Size(105, 17)
        Me.RdbType4.TabIndex = 7
        Me.RdbType4.TabStop = True
        Me.RdbType4.Text = "Camemberts"
        Me.RdbType4.UseVisualStyleBackColor = False
        '
        'RdbType3
        '
        Me.RdbType3.BackColor = System.Drawing.SystemColors.Control
        Me.RdbType3.Cursor = System.Windows.Forms.Cursors.Default
        Me.RdbType3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RdbType3.Location = New System.Drawing.Point(8, 124)
        Me.RdbType3.Name = "RdbType3"
        Me.RdbType3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RdbType3.Size = New System.Drawing.Size(105, 17)
        Me.RdbType3.TabIndex = 6
        Me.RdbType3.TabStop = True
        Me.RdbType3.Text = "Barres empilées"
        Me.RdbType3.UseVisualStyleBackColor = False
        '
        'RdbType2
        '
        Me.RdbType2.BackColor = System.Drawing.SystemColors.Control
        Me.RdbType2.Cursor = System.Windows.Forms.Cursors.Default
        Me.RdbType2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RdbType2.Location = New System.Drawing.Point(8, 99)
        Me.RdbType2.Name = "RdbType2"
        Me.RdbType2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RdbType2.Size = New System.Drawing.Size(121, 17)
        Me.RdbType2.TabIndex = 5
        Me.RdbType2.TabStop = True
        Me.RdbType2.Text = "Barres horizontales"
        Me.RdbType2.UseVisualStyleBackColor = False
        '
        'RdbType1
        '
        Me.RdbType1.BackColor = System.Drawing.SystemColors.Control
        Me.RdbType1.Cursor = System.Windows.Forms.Cursors.Default
        Me.RdbType1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RdbType1.Location = New System.Drawing.Point(8, 74)
        Me.RdbType1.Name = "RdbType1"
        Me.RdbType1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RdbType1.Size = New System.Drawing.Size(105, 17)
        Me.RdbType1.TabIndex = 4
        Me.RdbType1.TabStop = True
        Me.RdbType1.Text = "Barres verticales"
        Me.RdbType1.UseVisualStyleBackColor = False
        '
        'RdbType0
        '
        Me.RdbType0.BackColor = System.Drawing.SystemColors.Control
        Me.RdbType0.Cursor = System.Windows.Forms.Cursors.Default
        Me.RdbType0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RdbType0.Location = New System.Drawing.Point(8, 24)
        Me.RdbType0.Name = "RdbType0"
        Me.RdbType0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RdbType0.Size = New System.Drawing.Size(105, 17)
        Me.RdbType0.TabIndex = 3
        Me.RdbType0.TabStop = True
        Me.RdbType0.Text = "Lignes"
        Me.RdbType0.UseVisualStyleBackColor = False
        '
        'LblTitre4
        '
        Me.LblTitre4.BackColor = System.Drawing.SystemColors.Control
        Me.LblTitre4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTitre4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblTitre4.Location = New System.Drawing.Point(424, 200)
        Me.LblTitre4.Name = "LblTitre4"
        Me.LblTitre4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblTitre4.Size = New System.Drawing.Size(169, 17)
        Me.LblTitre4.TabIndex = 24
        Me.LblTitre4.Text = "Rotation des étiquettes"
        Me.LblTitre4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblTitre3
        '
        Me.LblTitre3.BackColor = System.Drawing.SystemColors.Control
        Me.LblTitre3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTitre3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblTitre3.Location = New System.Drawing.Point(424, 152)
        Me.LblTitre3.Name = "LblTitre3"
        Me.LblTitre3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblTitre3.Size = New System.Drawing.Size(257, 17)
        Me.LblTitre3.TabIndex = 19
        Me.LblTitre3.Text = "Titre axe Y"
        Me.LblTitre3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblTitre2
        '
        Me.LblTitre2.BackColor = System.Drawing.SystemColors.Control
        Me.LblTitre2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTitre2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblTitre2.Location = New System.Drawing.Point(424, 112)
        Me.LblTitre2.Name = "LblTitre2"
        Me.LblTitre2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblTitre2.Size = New System.Drawing.Size(257, 17)
        Me.LblTitre2.TabIndex = 18
        Me.LblTitre2.Text = "Titre axe X"
        Me.LblTitre2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblTitre1
        '
        Me.LblTitre1.BackColor = System.Drawing.SystemColors.Control
        Me.LblTitre1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTitre1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblTitre1.Location = New System.Drawing.Point(424, 72)
        Me.LblTitre1.Name = "LblTitre1"
        Me.LblTitre1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblTitre1.Size = New System.Drawing.Size(257, 17)
        Me.LblTitre1.TabIndex = 17
        Me.LblTitre1.Text = "Titre bas"
        Me.LblTitre1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblTitre0
        '
        Me.LblTitre0.BackColor = System.Drawing.SystemColors.Control
        Me.LblTitre0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTitre0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblTitre0.Location = New System.Drawing.Point(424, 32)
        Me.LblTitre0.Name = "LblTitre0"
        Me.LblTitre0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblTitre0.Size = New System.Drawing.Size(249, 17)
        Me.LblTitre0.TabIndex = 15
        Me.LblTitre0.Text = "Titre haut"
        Me.LblTitre0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CmdAN
        '
        Me.CmdAN.Image = CType(resources.GetObject("CmdAN.Image"), System.Drawing.Image)
        Me.CmdAN.Location = New System.Drawing.Point(391, 286)
        Me.CmdAN.Name = "CmdAN"
        Me.CmdAN.Size = New System.Drawing.Size(51, 51)
        Me.CmdAN.TabIndex = 31
        Me.CmdAN.UseVisualStyleBackColor = True
        '
        'CmdVA
        '
        Me.CmdVA.Image = CType(resources.GetObject("CmdVA.Image"), System.Drawing.Image)
        Me.CmdVA.Location = New System.Drawing.Point(253, 286)
        Me.CmdVA.Name = "CmdVA"
        Me.CmdVA.Size = New System.Drawing.Size(51, 51)
        Me.CmdVA.TabIndex = 32
        Me.CmdVA.UseVisualStyleBackColor = True
        '
        'ChkParam4
        '
        Me.ChkParam4.BackColor = System.Drawing.SystemColors.Control
        Me.ChkParam4.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkParam4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkParam4.Location = New System.Drawing.Point(551, 8)
        Me.ChkParam4.Name = "ChkParam4"
        Me.ChkParam4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkParam4.Size = New System.Drawing.Size(122, 17)
        Me.ChkParam4.TabIndex = 33
        Me.ChkParam4.Text = "Voir la légende"
        Me.ChkParam4.UseVisualStyleBackColor = False
        '
        'FrmParam
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(692, 346)
        Me.ControlBox = False
        Me.Controls.Add(Me.ChkParam4)
        Me.Controls.Add(Me.CmdVA)
        Me.Controls.Add(Me.CmdAN)
        Me.Controls.Add(Me.TxtLimite1)
        Me.Controls.Add(Me.ChkLimite1)
        Me.Controls.Add(Me.ChkLimite0)
        Me.Controls.Add(Me.TxtLimite0)
        Me.Controls.Add(Me.ChkParam3)
        Me.Controls.Add(Me.TxtTitre4)
        Me.Controls.Add(Me.TxtTitre3)
        Me.Controls.Add(Me.TxtTitre2)
        Me.Controls.Add(Me.TxtTitre1)
        Me.Controls.Add(Me.TxtTitre0)
        Me.Controls.Add(Me.ChkParam2)
        Me.Controls.Add(Me.ChkParam0)
        Me.Controls.Add(Me.FraType)
        Me.Controls.Add(Me.LblTitre4)
        Me.Controls.Add(Me.LblTitre3)
        Me.Controls.Add(Me.LblTitre2)
        Me.Controls.Add(Me.LblTitre1)
        Me.Controls.Add(Me.LblTitre0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Location = New System.Drawing.Point(3, 19)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmParam"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Param"
        Me.FraType.ResumeLayout(False)
        Me.Fra3D.ResumeLayout(False)
        CType(Me.udDepth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udRotation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udElevation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Friend WithEvents CmdAN As System.Windows.Forms.Button
	Friend WithEvents CmdVA As System.Windows.Forms.Button
	Public WithEvents ChkParam4 As System.Windows.Forms.CheckBox
	Private WithEvents Fra3D As System.Windows.Forms.GroupBox
	Private WithEvents lblDepth As System.Windows.Forms.Label
	Private WithEvents udDepth As System.Windows.Forms.NumericUpDown
	Private WithEvents lblRotation As System.Windows.Forms.Label
	Private WithEvents udRotation As System.Windows.Forms.NumericUpDown
	Private WithEvents lblElevation As System.Windows.Forms.Label
	Private WithEvents udElevation As System.Windows.Forms.NumericUpDown
    Public WithEvents RdbType6 As System.Windows.Forms.RadioButton
#End Region
End Class
