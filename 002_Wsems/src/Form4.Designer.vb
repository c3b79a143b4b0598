<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form4
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.NumericUpDown_B1 = New System.Windows.Forms.NumericUpDown()
        Me.Label_Ib = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.ListBox_Ic = New System.Windows.Forms.ListBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox_Ib = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox_Ia = New System.Windows.Forms.TextBox()
        Me.TextBox_I9 = New System.Windows.Forms.TextBox()
        Me.TextBox_I8 = New System.Windows.Forms.TextBox()
        Me.TextBox_I7 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox_I6 = New System.Windows.Forms.TextBox()
        Me.TextBox_I5 = New System.Windows.Forms.TextBox()
        Me.ListBox_I4 = New System.Windows.Forms.ListBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.TextBox_I1 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TextBox_I3 = New System.Windows.Forms.TextBox()
        Me.TextBox_I2 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ListBox_G6 = New System.Windows.Forms.ListBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.NumericUpDown_G5 = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NumericUpDown_G4 = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NumericUpDown_G1 = New System.Windows.Forms.NumericUpDown()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.TextBox_G2 = New System.Windows.Forms.TextBox()
        Me.ListBox_G3 = New System.Windows.Forms.ListBox()
        Me.Button_Return = New System.Windows.Forms.Button()
        Me.Save = New System.Windows.Forms.Button()
        Me.Run = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.RadioButton_yz = New System.Windows.Forms.RadioButton()
        Me.RadioButton_xz = New System.Windows.Forms.RadioButton()
        Me.Transfer = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Serial = New System.Windows.Forms.Button()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Panel6.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.NumericUpDown_B1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.NumericUpDown_G5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_G4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_G1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel13.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Label42)
        Me.Panel6.Controls.Add(Me.Label16)
        Me.Panel6.Controls.Add(Me.Panel8)
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Location = New System.Drawing.Point(5, 76)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(276, 448)
        Me.Panel6.TabIndex = 1400
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(100, 163)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(91, 15)
        Me.Label42.TabIndex = 200
        Me.Label42.Text = "Light-producing"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(105, 2)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(50, 15)
        Me.Label16.TabIndex = 199
        Me.Label16.Text = "General"
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.Label7)
        Me.Panel8.Controls.Add(Me.NumericUpDown_B1)
        Me.Panel8.Controls.Add(Me.Label_Ib)
        Me.Panel8.Controls.Add(Me.Label91)
        Me.Panel8.Controls.Add(Me.Label14)
        Me.Panel8.Controls.Add(Me.Label13)
        Me.Panel8.Controls.Add(Me.Label34)
        Me.Panel8.Controls.Add(Me.Label56)
        Me.Panel8.Controls.Add(Me.Label20)
        Me.Panel8.Controls.Add(Me.Label55)
        Me.Panel8.Controls.Add(Me.Label28)
        Me.Panel8.Controls.Add(Me.Label49)
        Me.Panel8.Controls.Add(Me.Label46)
        Me.Panel8.Controls.Add(Me.Label54)
        Me.Panel8.Controls.Add(Me.Label39)
        Me.Panel8.Controls.Add(Me.ListBox_Ic)
        Me.Panel8.Controls.Add(Me.Label12)
        Me.Panel8.Controls.Add(Me.Label11)
        Me.Panel8.Controls.Add(Me.Label10)
        Me.Panel8.Controls.Add(Me.TextBox_Ib)
        Me.Panel8.Controls.Add(Me.Label94)
        Me.Panel8.Controls.Add(Me.Label93)
        Me.Panel8.Controls.Add(Me.Label92)
        Me.Panel8.Controls.Add(Me.Label90)
        Me.Panel8.Controls.Add(Me.Label89)
        Me.Panel8.Controls.Add(Me.Label3)
        Me.Panel8.Controls.Add(Me.TextBox_Ia)
        Me.Panel8.Controls.Add(Me.TextBox_I9)
        Me.Panel8.Controls.Add(Me.TextBox_I8)
        Me.Panel8.Controls.Add(Me.TextBox_I7)
        Me.Panel8.Controls.Add(Me.Label8)
        Me.Panel8.Controls.Add(Me.TextBox_I6)
        Me.Panel8.Controls.Add(Me.TextBox_I5)
        Me.Panel8.Controls.Add(Me.ListBox_I4)
        Me.Panel8.Controls.Add(Me.Label75)
        Me.Panel8.Controls.Add(Me.Label74)
        Me.Panel8.Controls.Add(Me.Label73)
        Me.Panel8.Controls.Add(Me.Label53)
        Me.Panel8.Controls.Add(Me.TextBox_I1)
        Me.Panel8.Controls.Add(Me.Label35)
        Me.Panel8.Controls.Add(Me.Label38)
        Me.Panel8.Controls.Add(Me.TextBox_I3)
        Me.Panel8.Controls.Add(Me.TextBox_I2)
        Me.Panel8.Controls.Add(Me.Label36)
        Me.Panel8.Location = New System.Drawing.Point(4, 171)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(268, 272)
        Me.Panel8.TabIndex = 186
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(191, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 15)
        Me.Label7.TabIndex = 323
        Me.Label7.Text = "kl=1"
        '
        'NumericUpDown_B1
        '
        Me.NumericUpDown_B1.Location = New System.Drawing.Point(148, 10)
        Me.NumericUpDown_B1.Name = "NumericUpDown_B1"
        Me.NumericUpDown_B1.Size = New System.Drawing.Size(40, 19)
        Me.NumericUpDown_B1.TabIndex = 322
        '
        'Label_Ib
        '
        Me.Label_Ib.AutoSize = True
        Me.Label_Ib.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Ib.Location = New System.Drawing.Point(2, 11)
        Me.Label_Ib.Name = "Label_Ib"
        Me.Label_Ib.Size = New System.Drawing.Size(140, 15)
        Me.Label_Ib.TabIndex = 321
        Me.Label_Ib.Text = "Source position layer No."
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label91.Location = New System.Drawing.Point(77, 170)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(28, 15)
        Me.Label91.TabIndex = 266
        Me.Label91.Text = "xrm"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(2, 170)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(79, 15)
        Me.Label14.TabIndex = 320
        Me.Label14.Text = "Rim intensity"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(2, 149)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(76, 15)
        Me.Label13.TabIndex = 319
        Me.Label13.Text = "Spread width"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(2, 216)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(49, 15)
        Me.Label34.TabIndex = 308
        Me.Label34.Text = "Defocus"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(187, 131)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(37, 15)
        Me.Label56.TabIndex = 316
        Me.Label56.Text = "y-way"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(2, 241)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(79, 15)
        Me.Label20.TabIndex = 303
        Me.Label20.Text = "Aperture type"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(2, 56)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(85, 15)
        Me.Label55.TabIndex = 317
        Me.Label55.Text = "Azimuth angle"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(2, 193)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(71, 15)
        Me.Label28.TabIndex = 306
        Me.Label28.Text = "Shift length"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(106, 131)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(37, 15)
        Me.Label49.TabIndex = 314
        Me.Label49.Text = "x-way"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(2, 79)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(92, 15)
        Me.Label46.TabIndex = 315
        Me.Label46.Text = "Argument angle"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(2, 34)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(68, 15)
        Me.Label54.TabIndex = 318
        Me.Label54.Text = "Wavelength"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(2, 103)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(97, 15)
        Me.Label39.TabIndex = 312
        Me.Label39.Text = "Polarization type"
        '
        'ListBox_Ic
        '
        Me.ListBox_Ic.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox_Ic.FormattingEnabled = True
        Me.ListBox_Ic.ItemHeight = 12
        Me.ListBox_Ic.Items.AddRange(New Object() {"=0 : Rectangle", "=1 : Ellipse"})
        Me.ListBox_Ic.Location = New System.Drawing.Point(145, 238)
        Me.ListBox_Ic.Name = "ListBox_Ic"
        Me.ListBox_Ic.Size = New System.Drawing.Size(92, 28)
        Me.ListBox_Ic.TabIndex = 282
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(117, 242)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(26, 15)
        Me.Label12.TabIndex = 280
        Me.Label12.Text = "kap"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(198, 216)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 15)
        Me.Label11.TabIndex = 279
        Me.Label11.Text = "μm"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(117, 216)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(22, 15)
        Me.Label10.TabIndex = 277
        Me.Label10.Text = "dfc"
        '
        'TextBox_Ib
        '
        Me.TextBox_Ib.Location = New System.Drawing.Point(144, 214)
        Me.TextBox_Ib.Name = "TextBox_Ib"
        Me.TextBox_Ib.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_Ib.Size = New System.Drawing.Size(52, 19)
        Me.TextBox_Ib.TabIndex = 276
        Me.TextBox_Ib.Text = "0.00"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label94.Location = New System.Drawing.Point(160, 193)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(24, 15)
        Me.Label94.TabIndex = 269
        Me.Label94.Text = "sy0"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label93.Location = New System.Drawing.Point(77, 193)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(24, 15)
        Me.Label93.TabIndex = 268
        Me.Label93.Text = "sx0"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label92.Location = New System.Drawing.Point(160, 170)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(28, 15)
        Me.Label92.TabIndex = 267
        Me.Label92.Text = "yrm"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label90.Location = New System.Drawing.Point(160, 149)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(27, 15)
        Me.Label90.TabIndex = 265
        Me.Label90.Text = "wy0"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label89.Location = New System.Drawing.Point(77, 149)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(27, 15)
        Me.Label89.TabIndex = 264
        Me.Label89.Text = "wx0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(240, 193)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 15)
        Me.Label3.TabIndex = 263
        Me.Label3.Text = "μm"
        '
        'TextBox_Ia
        '
        Me.TextBox_Ia.Location = New System.Drawing.Point(187, 192)
        Me.TextBox_Ia.Name = "TextBox_Ia"
        Me.TextBox_Ia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_Ia.Size = New System.Drawing.Size(52, 19)
        Me.TextBox_Ia.TabIndex = 261
        Me.TextBox_Ia.Text = "0.00"
        '
        'TextBox_I9
        '
        Me.TextBox_I9.Location = New System.Drawing.Point(106, 192)
        Me.TextBox_I9.Name = "TextBox_I9"
        Me.TextBox_I9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_I9.Size = New System.Drawing.Size(53, 19)
        Me.TextBox_I9.TabIndex = 260
        Me.TextBox_I9.Text = "0.00"
        '
        'TextBox_I8
        '
        Me.TextBox_I8.Location = New System.Drawing.Point(187, 170)
        Me.TextBox_I8.Name = "TextBox_I8"
        Me.TextBox_I8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_I8.Size = New System.Drawing.Size(53, 19)
        Me.TextBox_I8.TabIndex = 259
        Me.TextBox_I8.Text = "0.00"
        '
        'TextBox_I7
        '
        Me.TextBox_I7.Location = New System.Drawing.Point(106, 170)
        Me.TextBox_I7.Name = "TextBox_I7"
        Me.TextBox_I7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_I7.Size = New System.Drawing.Size(53, 19)
        Me.TextBox_I7.TabIndex = 258
        Me.TextBox_I7.Text = "0.00"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(241, 149)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 15)
        Me.Label8.TabIndex = 257
        Me.Label8.Text = "μm"
        '
        'TextBox_I6
        '
        Me.TextBox_I6.Location = New System.Drawing.Point(187, 149)
        Me.TextBox_I6.Name = "TextBox_I6"
        Me.TextBox_I6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_I6.Size = New System.Drawing.Size(53, 19)
        Me.TextBox_I6.TabIndex = 256
        Me.TextBox_I6.Text = "1.00"
        '
        'TextBox_I5
        '
        Me.TextBox_I5.Location = New System.Drawing.Point(106, 149)
        Me.TextBox_I5.Name = "TextBox_I5"
        Me.TextBox_I5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_I5.Size = New System.Drawing.Size(53, 19)
        Me.TextBox_I5.TabIndex = 254
        Me.TextBox_I5.Text = "1.00"
        '
        'ListBox_I4
        '
        Me.ListBox_I4.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox_I4.FormattingEnabled = True
        Me.ListBox_I4.ItemHeight = 12
        Me.ListBox_I4.Items.AddRange(New Object() {"=0 : Random", "=1 : P-pol.", "=2 : S-Pol.", "=3 : 45 deg.", "=4 : 135 deg."})
        Me.ListBox_I4.Location = New System.Drawing.Point(164, 98)
        Me.ListBox_I4.Name = "ListBox_I4"
        Me.ListBox_I4.Size = New System.Drawing.Size(91, 28)
        Me.ListBox_I4.TabIndex = 250
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label75.Location = New System.Drawing.Point(133, 103)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(25, 15)
        Me.Label75.TabIndex = 237
        Me.Label75.Text = "kps"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label74.Location = New System.Drawing.Point(133, 79)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(15, 15)
        Me.Label74.TabIndex = 236
        Me.Label74.Text = "fi"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label73.Location = New System.Drawing.Point(133, 56)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(18, 15)
        Me.Label73.TabIndex = 235
        Me.Label73.Text = "th"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label53.Location = New System.Drawing.Point(133, 34)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(30, 15)
        Me.Label53.TabIndex = 234
        Me.Label53.Text = "Lam"
        '
        'TextBox_I1
        '
        Me.TextBox_I1.Location = New System.Drawing.Point(164, 32)
        Me.TextBox_I1.Name = "TextBox_I1"
        Me.TextBox_I1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_I1.Size = New System.Drawing.Size(49, 19)
        Me.TextBox_I1.TabIndex = 200
        Me.TextBox_I1.Text = "0.50"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(214, 34)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(24, 15)
        Me.Label35.TabIndex = 201
        Me.Label35.Text = "μm"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(213, 79)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(25, 15)
        Me.Label38.TabIndex = 213
        Me.Label38.Text = "deg"
        '
        'TextBox_I3
        '
        Me.TextBox_I3.Location = New System.Drawing.Point(164, 77)
        Me.TextBox_I3.Name = "TextBox_I3"
        Me.TextBox_I3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_I3.Size = New System.Drawing.Size(48, 19)
        Me.TextBox_I3.TabIndex = 212
        Me.TextBox_I3.Text = "0.0"
        '
        'TextBox_I2
        '
        Me.TextBox_I2.Location = New System.Drawing.Point(164, 55)
        Me.TextBox_I2.Name = "TextBox_I2"
        Me.TextBox_I2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_I2.Size = New System.Drawing.Size(48, 19)
        Me.TextBox_I2.TabIndex = 209
        Me.TextBox_I2.Text = "0.0"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(213, 56)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(25, 15)
        Me.Label36.TabIndex = 210
        Me.Label36.Text = "deg"
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Label2)
        Me.Panel7.Controls.Add(Me.NumericUpDown_G4)
        Me.Panel7.Controls.Add(Me.Label1)
        Me.Panel7.Controls.Add(Me.Label15)
        Me.Panel7.Controls.Add(Me.ListBox_G6)
        Me.Panel7.Controls.Add(Me.Label9)
        Me.Panel7.Controls.Add(Me.Label52)
        Me.Panel7.Controls.Add(Me.Label51)
        Me.Panel7.Controls.Add(Me.Label4)
        Me.Panel7.Controls.Add(Me.Label5)
        Me.Panel7.Controls.Add(Me.Label6)
        Me.Panel7.Controls.Add(Me.Label17)
        Me.Panel7.Controls.Add(Me.Label25)
        Me.Panel7.Controls.Add(Me.NumericUpDown_G5)
        Me.Panel7.Controls.Add(Me.NumericUpDown_G1)
        Me.Panel7.Controls.Add(Me.Label72)
        Me.Panel7.Controls.Add(Me.Label71)
        Me.Panel7.Controls.Add(Me.Label70)
        Me.Panel7.Controls.Add(Me.Label69)
        Me.Panel7.Controls.Add(Me.Label68)
        Me.Panel7.Controls.Add(Me.TextBox_G2)
        Me.Panel7.Controls.Add(Me.ListBox_G3)
        Me.Panel7.Location = New System.Drawing.Point(3, 9)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(269, 151)
        Me.Panel7.TabIndex = 180
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(138, 107)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(21, 15)
        Me.Label15.TabIndex = 336
        Me.Label15.Text = "ity"
        '
        'ListBox_G6
        '
        Me.ListBox_G6.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox_G6.FormattingEnabled = True
        Me.ListBox_G6.ItemHeight = 12
        Me.ListBox_G6.Items.AddRange(New Object() {"=0 : Incoherent", "=1 : Coherent E+M", "=2 : Coh. Electric", "=3 : Coh. Magnetic"})
        Me.ListBox_G6.Location = New System.Drawing.Point(160, 95)
        Me.ListBox_G6.Name = "ListBox_G6"
        Me.ListBox_G6.Size = New System.Drawing.Size(104, 52)
        Me.ListBox_G6.TabIndex = 335
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(29, 131)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 15)
        Me.Label9.TabIndex = 330
        Me.Label9.Text = "of graph"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(16, 90)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(62, 15)
        Me.Label52.TabIndex = 329
        Me.Label52.Text = "graph data"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(173, 79)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(79, 15)
        Me.Label51.TabIndex = 333
        Me.Label51.Text = "Intensity type"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(2, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 15)
        Me.Label4.TabIndex = 320
        Me.Label4.Text = "Compressibility"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 15)
        Me.Label5.TabIndex = 321
        Me.Label5.Text = "Digits of"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 52)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 15)
        Me.Label6.TabIndex = 322
        Me.Label6.Text = "Boundary appearence"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(123, 8)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(138, 15)
        Me.Label17.TabIndex = 323
        Me.Label17.Text = "Boundary absorber width"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(2, 7)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(94, 15)
        Me.Label25.TabIndex = 324
        Me.Label25.Text = "Number of paths"
        '
        'NumericUpDown_G5
        '
        Me.NumericUpDown_G5.Location = New System.Drawing.Point(108, 127)
        Me.NumericUpDown_G5.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown_G5.Name = "NumericUpDown_G5"
        Me.NumericUpDown_G5.Size = New System.Drawing.Size(36, 19)
        Me.NumericUpDown_G5.TabIndex = 222
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(139, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 15)
        Me.Label2.TabIndex = 221
        Me.Label2.Text = "+5"
        '
        'NumericUpDown_G4
        '
        Me.NumericUpDown_G4.Location = New System.Drawing.Point(101, 80)
        Me.NumericUpDown_G4.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown_G4.Name = "NumericUpDown_G4"
        Me.NumericUpDown_G4.Size = New System.Drawing.Size(36, 19)
        Me.NumericUpDown_G4.TabIndex = 214
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(73, 81)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 15)
        Me.Label1.TabIndex = 212
        Me.Label1.Text = "kot"
        '
        'NumericUpDown_G1
        '
        Me.NumericUpDown_G1.Location = New System.Drawing.Point(50, 27)
        Me.NumericUpDown_G1.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDown_G1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown_G1.Name = "NumericUpDown_G1"
        Me.NumericUpDown_G1.Size = New System.Drawing.Size(40, 19)
        Me.NumericUpDown_G1.TabIndex = 211
        Me.NumericUpDown_G1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label72.Location = New System.Drawing.Point(123, 53)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(22, 15)
        Me.Label72.TabIndex = 206
        Me.Label72.Text = "kfl"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label71.Location = New System.Drawing.Point(159, 25)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(21, 15)
        Me.Label71.TabIndex = 205
        Me.Label71.Text = "wb"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label70.Location = New System.Drawing.Point(82, 128)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(22, 15)
        Me.Label70.TabIndex = 204
        Me.Label70.Text = "ms"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label69.Location = New System.Drawing.Point(22, 27)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(25, 15)
        Me.Label69.TabIndex = 203
        Me.Label69.Text = "ncy"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(233, 25)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(24, 15)
        Me.Label68.TabIndex = 202
        Me.Label68.Text = "μm"
        '
        'TextBox_G2
        '
        Me.TextBox_G2.Location = New System.Drawing.Point(188, 24)
        Me.TextBox_G2.Name = "TextBox_G2"
        Me.TextBox_G2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_G2.Size = New System.Drawing.Size(44, 19)
        Me.TextBox_G2.TabIndex = 201
        Me.TextBox_G2.Text = "0.5"
        '
        'ListBox_G3
        '
        Me.ListBox_G3.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox_G3.FormattingEnabled = True
        Me.ListBox_G3.ItemHeight = 12
        Me.ListBox_G3.Items.AddRange(New Object() {"=0 : Hiden", "=1 : Exposed"})
        Me.ListBox_G3.Location = New System.Drawing.Point(151, 47)
        Me.ListBox_G3.Name = "ListBox_G3"
        Me.ListBox_G3.Size = New System.Drawing.Size(74, 28)
        Me.ListBox_G3.TabIndex = 187
        '
        'Button_Return
        '
        Me.Button_Return.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Return.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Return.Location = New System.Drawing.Point(71, 5)
        Me.Button_Return.Name = "Button_Return"
        Me.Button_Return.Size = New System.Drawing.Size(68, 31)
        Me.Button_Return.TabIndex = 1403
        Me.Button_Return.Text = "Return"
        Me.Button_Return.UseVisualStyleBackColor = False
        '
        'Save
        '
        Me.Save.BackColor = System.Drawing.SystemColors.Control
        Me.Save.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Save.Location = New System.Drawing.Point(139, 5)
        Me.Save.Name = "Save"
        Me.Save.Size = New System.Drawing.Size(68, 31)
        Me.Save.TabIndex = 1402
        Me.Save.Text = "Save"
        Me.Save.UseVisualStyleBackColor = False
        '
        'Run
        '
        Me.Run.BackColor = System.Drawing.SystemColors.Control
        Me.Run.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Run.Location = New System.Drawing.Point(3, 5)
        Me.Run.Name = "Run"
        Me.Run.Size = New System.Drawing.Size(68, 31)
        Me.Run.TabIndex = 1401
        Me.Run.Text = "Run"
        Me.Run.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.RadioButton_yz)
        Me.Panel13.Controls.Add(Me.RadioButton_xz)
        Me.Panel13.Location = New System.Drawing.Point(93, 37)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(82, 33)
        Me.Panel13.TabIndex = 1405
        '
        'RadioButton_yz
        '
        Me.RadioButton_yz.AutoSize = True
        Me.RadioButton_yz.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton_yz.Location = New System.Drawing.Point(40, 5)
        Me.RadioButton_yz.Name = "RadioButton_yz"
        Me.RadioButton_yz.Size = New System.Drawing.Size(39, 21)
        Me.RadioButton_yz.TabIndex = 2
        Me.RadioButton_yz.Text = "yz"
        Me.RadioButton_yz.UseVisualStyleBackColor = True
        '
        'RadioButton_xz
        '
        Me.RadioButton_xz.AutoSize = True
        Me.RadioButton_xz.Checked = True
        Me.RadioButton_xz.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton_xz.Location = New System.Drawing.Point(3, 5)
        Me.RadioButton_xz.Name = "RadioButton_xz"
        Me.RadioButton_xz.Size = New System.Drawing.Size(40, 21)
        Me.RadioButton_xz.TabIndex = 1
        Me.RadioButton_xz.TabStop = True
        Me.RadioButton_xz.Text = "xz"
        Me.RadioButton_xz.UseVisualStyleBackColor = True
        '
        'Transfer
        '
        Me.Transfer.BackColor = System.Drawing.SystemColors.Control
        Me.Transfer.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Transfer.Location = New System.Drawing.Point(207, 5)
        Me.Transfer.Name = "Transfer"
        Me.Transfer.Size = New System.Drawing.Size(71, 31)
        Me.Transfer.TabIndex = 1408
        Me.Transfer.Text = "Transfer"
        Me.Transfer.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'Serial
        '
        Me.Serial.BackColor = System.Drawing.SystemColors.Control
        Me.Serial.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Serial.Location = New System.Drawing.Point(201, 37)
        Me.Serial.Name = "Serial"
        Me.Serial.Size = New System.Drawing.Size(80, 31)
        Me.Serial.TabIndex = 1410
        Me.Serial.Text = "Sequence"
        Me.Serial.UseVisualStyleBackColor = False
        '
        'ListBox2
        '
        Me.ListBox2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 15
        Me.ListBox2.Items.AddRange(New Object() {"wsb.dat", "wsb.out", "wsb1.out", "i_xy.out", "i_xy_f.out", "i_xy_b.out", "i_xz.out", "i_yz.out", "i_z045.out", "i_z135.out", "a_xy.out", "a_xz.out", "a_yz.out", "a_z045.out", "a_z135.out", "i_far.out"})
        Me.ListBox2.Location = New System.Drawing.Point(5, 37)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(84, 34)
        Me.ListBox2.TabIndex = 1415
        '
        'Form4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 526)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.Save)
        Me.Controls.Add(Me.Serial)
        Me.Controls.Add(Me.Transfer)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.Button_Return)
        Me.Controls.Add(Me.Run)
        Me.Controls.Add(Me.Panel6)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Form4"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Wsb_ems / Source setting"
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.NumericUpDown_B1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.NumericUpDown_G5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_G4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_G1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
