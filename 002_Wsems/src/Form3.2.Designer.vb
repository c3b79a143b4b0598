Partial Class Form3
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.ListBox_G6 = New System.Windows.Forms.ListBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox_I6a = New System.Windows.Forms.TextBox()
        Me.TextBox_I5a = New System.Windows.Forms.TextBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.NumericUpDown_B1 = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.TextBox_I8 = New System.Windows.Forms.TextBox()
        Me.TextBox_I7 = New System.Windows.Forms.TextBox()
        Me.TextBox_I6 = New System.Windows.Forms.TextBox()
        Me.TextBox_I5 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextBox_I4 = New System.Windows.Forms.TextBox()
        Me.TextBox_I1 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TextBox_I3 = New System.Windows.Forms.TextBox()
        Me.TextBox_I2 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label_1 = New System.Windows.Forms.Label()
        Me.Label_2 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NumericUpDown_G5 = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextBox_G3 = New System.Windows.Forms.TextBox()
        Me.TextBox_G2 = New System.Windows.Forms.TextBox()
        Me.TextBox_G1 = New System.Windows.Forms.TextBox()
        Me.ListBox_G4 = New System.Windows.Forms.ListBox()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Button_Return = New System.Windows.Forms.Button()
        Me.Save = New System.Windows.Forms.Button()
        Me.Run = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.RadioButton_yz = New System.Windows.Forms.RadioButton()
        Me.RadioButton_xz = New System.Windows.Forms.RadioButton()
        Me.Transfer = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Serial = New System.Windows.Forms.Button()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Panel6.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.NumericUpDown_B1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.NumericUpDown_G5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel13.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.ListBox_G6)
        Me.Panel6.Controls.Add(Me.Label42)
        Me.Panel6.Controls.Add(Me.Label16)
        Me.Panel6.Controls.Add(Me.Panel8)
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Location = New System.Drawing.Point(7, 77)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(268, 380)
        Me.Panel6.TabIndex = 1399
        '
        'ListBox_G6
        '
        Me.ListBox_G6.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox_G6.FormattingEnabled = True
        Me.ListBox_G6.ItemHeight = 12
        Me.ListBox_G6.Items.AddRange(New Object() {"=0 : Poynting", "=1 : E+M", "=2 : Electric", "=3 : Magnetic"})
        Me.ListBox_G6.Location = New System.Drawing.Point(183, 115)
        Me.ListBox_G6.Name = "ListBox_G6"
        Me.ListBox_G6.Size = New System.Drawing.Size(73, 52)
        Me.ListBox_G6.TabIndex = 334
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(89, 171)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(91, 15)
        Me.Label42.TabIndex = 200
        Me.Label42.Text = "Light-producing"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(118, 2)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 15)
        Me.Label16.TabIndex = 199
        Me.Label16.Text = "General "
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.Label13)
        Me.Panel8.Controls.Add(Me.Label12)
        Me.Panel8.Controls.Add(Me.Label11)
        Me.Panel8.Controls.Add(Me.Label10)
        Me.Panel8.Controls.Add(Me.TextBox_I6a)
        Me.Panel8.Controls.Add(Me.TextBox_I5a)
        Me.Panel8.Controls.Add(Me.CheckBox2)
        Me.Panel8.Controls.Add(Me.Label9)
        Me.Panel8.Controls.Add(Me.CheckBox1)
        Me.Panel8.Controls.Add(Me.NumericUpDown_B1)
        Me.Panel8.Controls.Add(Me.Label3)
        Me.Panel8.Controls.Add(Me.Label1)
        Me.Panel8.Controls.Add(Me.Label23)
        Me.Panel8.Controls.Add(Me.Label37)
        Me.Panel8.Controls.Add(Me.Label34)
        Me.Panel8.Controls.Add(Me.Label17)
        Me.Panel8.Controls.Add(Me.Label24)
        Me.Panel8.Controls.Add(Me.Label7)
        Me.Panel8.Controls.Add(Me.Label25)
        Me.Panel8.Controls.Add(Me.Label8)
        Me.Panel8.Controls.Add(Me.Label60)
        Me.Panel8.Controls.Add(Me.Label59)
        Me.Panel8.Controls.Add(Me.Label57)
        Me.Panel8.Controls.Add(Me.Label55)
        Me.Panel8.Controls.Add(Me.Label75)
        Me.Panel8.Controls.Add(Me.Label74)
        Me.Panel8.Controls.Add(Me.Label73)
        Me.Panel8.Controls.Add(Me.Label53)
        Me.Panel8.Controls.Add(Me.Label63)
        Me.Panel8.Controls.Add(Me.TextBox_I8)
        Me.Panel8.Controls.Add(Me.TextBox_I7)
        Me.Panel8.Controls.Add(Me.TextBox_I6)
        Me.Panel8.Controls.Add(Me.TextBox_I5)
        Me.Panel8.Controls.Add(Me.Label40)
        Me.Panel8.Controls.Add(Me.TextBox_I4)
        Me.Panel8.Controls.Add(Me.TextBox_I1)
        Me.Panel8.Controls.Add(Me.Label35)
        Me.Panel8.Controls.Add(Me.Label38)
        Me.Panel8.Controls.Add(Me.TextBox_I3)
        Me.Panel8.Controls.Add(Me.TextBox_I2)
        Me.Panel8.Controls.Add(Me.Label36)
        Me.Panel8.Controls.Add(Me.Label_1)
        Me.Panel8.Controls.Add(Me.Label_2)
        Me.Panel8.Location = New System.Drawing.Point(4, 180)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(259, 195)
        Me.Panel8.TabIndex = 186
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(2, 118)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 15)
        Me.Label13.TabIndex = 318
        Me.Label13.Text = "Distribution"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(157, 195)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 15)
        Me.Label12.TabIndex = 317
        Me.Label12.Text = "aly"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(86, 194)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(23, 15)
        Me.Label11.TabIndex = 316
        Me.Label11.Text = "alx"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(228, 152)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 15)
        Me.Label10.TabIndex = 315
        Me.Label10.Text = "μm"
        '
        'TextBox_I6a
        '
        Me.TextBox_I6a.Location = New System.Drawing.Point(184, 151)
        Me.TextBox_I6a.Name = "TextBox_I6a"
        Me.TextBox_I6a.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_I6a.Size = New System.Drawing.Size(42, 19)
        Me.TextBox_I6a.TabIndex = 314
        Me.TextBox_I6a.Text = "1.00"
        '
        'TextBox_I5a
        '
        Me.TextBox_I5a.Location = New System.Drawing.Point(113, 151)
        Me.TextBox_I5a.Name = "TextBox_I5a"
        Me.TextBox_I5a.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_I5a.Size = New System.Drawing.Size(42, 19)
        Me.TextBox_I5a.TabIndex = 313
        Me.TextBox_I5a.Text = "1.00"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(194, 138)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(12, 11)
        Me.CheckBox2.TabIndex = 312
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(13, 135)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 15)
        Me.Label9.TabIndex = 311
        Me.Label9.Text = "Uniform"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(123, 138)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(12, 11)
        Me.CheckBox1.TabIndex = 310
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'NumericUpDown_B1
        '
        Me.NumericUpDown_B1.Location = New System.Drawing.Point(146, 9)
        Me.NumericUpDown_B1.Name = "NumericUpDown_B1"
        Me.NumericUpDown_B1.Size = New System.Drawing.Size(40, 19)
        Me.NumericUpDown_B1.TabIndex = 309
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 171)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 15)
        Me.Label3.TabIndex = 308
        Me.Label3.Text = "Shift length"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 152)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 15)
        Me.Label1.TabIndex = 307
        Me.Label1.Text = "Spread width"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(2, 9)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(140, 15)
        Me.Label23.TabIndex = 298
        Me.Label23.Text = "Source position layer No."
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(183, 118)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(37, 15)
        Me.Label37.TabIndex = 301
        Me.Label37.Text = "y-way"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(112, 118)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(37, 15)
        Me.Label34.TabIndex = 302
        Me.Label34.Text = "x-way"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(192, 11)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(31, 15)
        Me.Label17.TabIndex = 258
        Me.Label17.Text = "kl=1"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(1, 74)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(92, 15)
        Me.Label24.TabIndex = 297
        Me.Label24.Text = "Argument angle"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(2, 97)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 15)
        Me.Label7.TabIndex = 291
        Me.Label7.Text = "Polarization angle"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(2, 31)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(68, 15)
        Me.Label25.TabIndex = 296
        Me.Label25.Text = "Wavelength"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(2, 52)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(85, 15)
        Me.Label8.TabIndex = 290
        Me.Label8.Text = "Azimuth angle"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label60.Location = New System.Drawing.Point(156, 171)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(24, 15)
        Me.Label60.TabIndex = 241
        Me.Label60.Text = "sy0"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label59.Location = New System.Drawing.Point(86, 171)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(24, 15)
        Me.Label59.TabIndex = 240
        Me.Label59.Text = "sx0"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label57.Location = New System.Drawing.Point(157, 152)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(27, 15)
        Me.Label57.TabIndex = 239
        Me.Label57.Text = "wy0"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label55.Location = New System.Drawing.Point(86, 152)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(27, 15)
        Me.Label55.TabIndex = 238
        Me.Label55.Text = "wx0"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label75.Location = New System.Drawing.Point(138, 97)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(23, 15)
        Me.Label75.TabIndex = 237
        Me.Label75.Text = "gm"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label74.Location = New System.Drawing.Point(140, 76)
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
        Me.Label73.Location = New System.Drawing.Point(137, 54)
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
        Me.Label53.Location = New System.Drawing.Point(137, 31)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(30, 15)
        Me.Label53.TabIndex = 234
        Me.Label53.Text = "Lam"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(228, 171)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(24, 15)
        Me.Label63.TabIndex = 233
        Me.Label63.Text = "μm"
        '
        'TextBox_I8
        '
        Me.TextBox_I8.Location = New System.Drawing.Point(184, 171)
        Me.TextBox_I8.Name = "TextBox_I8"
        Me.TextBox_I8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_I8.Size = New System.Drawing.Size(42, 19)
        Me.TextBox_I8.TabIndex = 231
        Me.TextBox_I8.Text = "0.00"
        '
        'TextBox_I7
        '
        Me.TextBox_I7.Location = New System.Drawing.Point(113, 171)
        Me.TextBox_I7.Name = "TextBox_I7"
        Me.TextBox_I7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_I7.Size = New System.Drawing.Size(42, 19)
        Me.TextBox_I7.TabIndex = 229
        Me.TextBox_I7.Text = "0.00"
        '
        'TextBox_I6
        '
        Me.TextBox_I6.Location = New System.Drawing.Point(184, 193)
        Me.TextBox_I6.Name = "TextBox_I6"
        Me.TextBox_I6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_I6.Size = New System.Drawing.Size(42, 19)
        Me.TextBox_I6.TabIndex = 221
        Me.TextBox_I6.Text = "1.00"
        '
        'TextBox_I5
        '
        Me.TextBox_I5.Location = New System.Drawing.Point(113, 193)
        Me.TextBox_I5.Name = "TextBox_I5"
        Me.TextBox_I5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_I5.Size = New System.Drawing.Size(42, 19)
        Me.TextBox_I5.TabIndex = 218
        Me.TextBox_I5.Text = "1.00"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(214, 98)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(25, 15)
        Me.Label40.TabIndex = 216
        Me.Label40.Text = "deg"
        '
        'TextBox_I4
        '
        Me.TextBox_I4.Location = New System.Drawing.Point(170, 96)
        Me.TextBox_I4.Name = "TextBox_I4"
        Me.TextBox_I4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_I4.Size = New System.Drawing.Size(42, 19)
        Me.TextBox_I4.TabIndex = 215
        Me.TextBox_I4.Text = "0.0"
        '
        'TextBox_I1
        '
        Me.TextBox_I1.Location = New System.Drawing.Point(170, 30)
        Me.TextBox_I1.Name = "TextBox_I1"
        Me.TextBox_I1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_I1.Size = New System.Drawing.Size(42, 19)
        Me.TextBox_I1.TabIndex = 200
        Me.TextBox_I1.Text = "0.50"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(214, 33)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(24, 15)
        Me.Label35.TabIndex = 201
        Me.Label35.Text = "μm"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(214, 76)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(25, 15)
        Me.Label38.TabIndex = 213
        Me.Label38.Text = "deg"
        '
        'TextBox_I3
        '
        Me.TextBox_I3.Location = New System.Drawing.Point(170, 74)
        Me.TextBox_I3.Name = "TextBox_I3"
        Me.TextBox_I3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_I3.Size = New System.Drawing.Size(42, 19)
        Me.TextBox_I3.TabIndex = 212
        Me.TextBox_I3.Text = "0.0"
        '
        'TextBox_I2
        '
        Me.TextBox_I2.Location = New System.Drawing.Point(170, 52)
        Me.TextBox_I2.Name = "TextBox_I2"
        Me.TextBox_I2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_I2.Size = New System.Drawing.Size(42, 19)
        Me.TextBox_I2.TabIndex = 209
        Me.TextBox_I2.Text = "0.0"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(214, 54)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(25, 15)
        Me.Label36.TabIndex = 210
        Me.Label36.Text = "deg"
        '
        'Label_1
        '
        Me.Label_1.AutoSize = True
        Me.Label_1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_1.Location = New System.Drawing.Point(112, 134)
        Me.Label_1.Name = "Label_1"
        Me.Label_1.Size = New System.Drawing.Size(31, 15)
        Me.Label_1.TabIndex = 319
        Me.Label_1.Text = "        "
        '
        'Label_2
        '
        Me.Label_2.AutoSize = True
        Me.Label_2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_2.Location = New System.Drawing.Point(184, 134)
        Me.Label_2.Name = "Label_2"
        Me.Label_2.Size = New System.Drawing.Size(31, 15)
        Me.Label_2.TabIndex = 320
        Me.Label_2.Text = "        "
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Label15)
        Me.Panel7.Controls.Add(Me.Label14)
        Me.Panel7.Controls.Add(Me.Label51)
        Me.Panel7.Controls.Add(Me.Label5)
        Me.Panel7.Controls.Add(Me.Label4)
        Me.Panel7.Controls.Add(Me.NumericUpDown_G5)
        Me.Panel7.Controls.Add(Me.Label6)
        Me.Panel7.Controls.Add(Me.Label72)
        Me.Panel7.Controls.Add(Me.Label71)
        Me.Panel7.Controls.Add(Me.Label70)
        Me.Panel7.Controls.Add(Me.Label69)
        Me.Panel7.Controls.Add(Me.Label68)
        Me.Panel7.Controls.Add(Me.Label29)
        Me.Panel7.Controls.Add(Me.TextBox_G3)
        Me.Panel7.Controls.Add(Me.TextBox_G2)
        Me.Panel7.Controls.Add(Me.TextBox_G1)
        Me.Panel7.Controls.Add(Me.ListBox_G4)
        Me.Panel7.Controls.Add(Me.Label115)
        Me.Panel7.Controls.Add(Me.Label2)
        Me.Panel7.Controls.Add(Me.Label114)
        Me.Panel7.Location = New System.Drawing.Point(4, 9)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(259, 162)
        Me.Panel7.TabIndex = 180
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(126, 127)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(29, 15)
        Me.Label14.TabIndex = 333
        Me.Label14.Text = "type"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(119, 113)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(54, 15)
        Me.Label51.TabIndex = 332
        Me.Label51.Text = "Intensity"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(2, 105)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 15)
        Me.Label5.TabIndex = 325
        Me.Label5.Text = "Digits of graph data"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(81, 130)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 15)
        Me.Label4.TabIndex = 324
        Me.Label4.Text = "+5"
        '
        'NumericUpDown_G5
        '
        Me.NumericUpDown_G5.Location = New System.Drawing.Point(43, 128)
        Me.NumericUpDown_G5.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown_G5.Name = "NumericUpDown_G5"
        Me.NumericUpDown_G5.Size = New System.Drawing.Size(36, 19)
        Me.NumericUpDown_G5.TabIndex = 323
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(15, 129)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 15)
        Me.Label6.TabIndex = 322
        Me.Label6.Text = "kot"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label72.Location = New System.Drawing.Point(141, 78)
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
        Me.Label71.Location = New System.Drawing.Point(142, 51)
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
        Me.Label70.Location = New System.Drawing.Point(143, 29)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(21, 15)
        Me.Label70.TabIndex = 204
        Me.Label70.Text = "trc"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label69.Location = New System.Drawing.Point(143, 6)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(24, 15)
        Me.Label69.TabIndex = 203
        Me.Label69.Text = "hm"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(215, 51)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(24, 15)
        Me.Label68.TabIndex = 202
        Me.Label68.Text = "μm"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(2, 50)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(138, 15)
        Me.Label29.TabIndex = 293
        Me.Label29.Text = "Boundary absorber width"
        '
        'TextBox_G3
        '
        Me.TextBox_G3.Location = New System.Drawing.Point(169, 50)
        Me.TextBox_G3.Name = "TextBox_G3"
        Me.TextBox_G3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_G3.Size = New System.Drawing.Size(44, 19)
        Me.TextBox_G3.TabIndex = 201
        Me.TextBox_G3.Text = "2.0"
        '
        'TextBox_G2
        '
        Me.TextBox_G2.Location = New System.Drawing.Point(169, 28)
        Me.TextBox_G2.Name = "TextBox_G2"
        Me.TextBox_G2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_G2.Size = New System.Drawing.Size(44, 19)
        Me.TextBox_G2.TabIndex = 200
        Me.TextBox_G2.Text = "0.5"
        '
        'TextBox_G1
        '
        Me.TextBox_G1.Location = New System.Drawing.Point(169, 6)
        Me.TextBox_G1.Name = "TextBox_G1"
        Me.TextBox_G1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_G1.Size = New System.Drawing.Size(44, 19)
        Me.TextBox_G1.TabIndex = 191
        Me.TextBox_G1.Text = "5.0"
        '
        'ListBox_G4
        '
        Me.ListBox_G4.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox_G4.FormattingEnabled = True
        Me.ListBox_G4.ItemHeight = 12
        Me.ListBox_G4.Items.AddRange(New Object() {"=0 : Hiden", "=1 : Exposed"})
        Me.ListBox_G4.Location = New System.Drawing.Point(169, 73)
        Me.ListBox_G4.Name = "ListBox_G4"
        Me.ListBox_G4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ListBox_G4.Size = New System.Drawing.Size(73, 28)
        Me.ListBox_G4.TabIndex = 187
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.Location = New System.Drawing.Point(2, 6)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(136, 15)
        Me.Label115.TabIndex = 285
        Me.Label115.Text = "Harmonics number ratio"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(2, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 15)
        Me.Label2.TabIndex = 287
        Me.Label2.Text = "Boundary appearence"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.Location = New System.Drawing.Point(2, 29)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(98, 15)
        Me.Label114.TabIndex = 286
        Me.Label114.Text = "Truncation factor"
        '
        'Button_Return
        '
        Me.Button_Return.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Return.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Return.Location = New System.Drawing.Point(70, 5)
        Me.Button_Return.Name = "Button_Return"
        Me.Button_Return.Size = New System.Drawing.Size(68, 31)
        Me.Button_Return.TabIndex = 1402
        Me.Button_Return.Text = "Return"
        Me.Button_Return.UseVisualStyleBackColor = False
        '
        'Save
        '
        Me.Save.BackColor = System.Drawing.SystemColors.Control
        Me.Save.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Save.Location = New System.Drawing.Point(137, 5)
        Me.Save.Name = "Save"
        Me.Save.Size = New System.Drawing.Size(68, 31)
        Me.Save.TabIndex = 1401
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
        Me.Run.TabIndex = 1400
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
        Me.Panel13.Location = New System.Drawing.Point(92, 37)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(85, 33)
        Me.Panel13.TabIndex = 1407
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
        Me.Transfer.Location = New System.Drawing.Point(204, 5)
        Me.Transfer.Name = "Transfer"
        Me.Transfer.Size = New System.Drawing.Size(71, 31)
        Me.Transfer.TabIndex = 1408
        Me.Transfer.Text = "Transfer"
        Me.Transfer.UseVisualStyleBackColor = False
        '
        'Serial
        '
        Me.Serial.BackColor = System.Drawing.SystemColors.Control
        Me.Serial.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Serial.Location = New System.Drawing.Point(194, 37)
        Me.Serial.Name = "Serial"
        Me.Serial.Size = New System.Drawing.Size(80, 31)
        Me.Serial.TabIndex = 1409
        Me.Serial.Text = "Sequence"
        Me.Serial.UseVisualStyleBackColor = False
        '
        'ListBox2
        '
        Me.ListBox2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 15
        Me.ListBox2.Items.AddRange(New Object() {"wsr.dat", "wsr.out", "wsr1.out", "wsr2.out", "i_xy.out", "i_xz.out", "i_yz.out", "i_z045.out", "i_z135.out", "a_xy.out", "a_xz.out", "a_yz.out", "a_z045.out", "a_z135.out", "i_far.out", "eps.out"})
        Me.ListBox2.Location = New System.Drawing.Point(5, 37)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(82, 34)
        Me.ListBox2.TabIndex = 1414
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(156, 128)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(21, 15)
        Me.Label15.TabIndex = 334
        Me.Label15.Text = "ity"
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(276, 459)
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
        Me.Name = "Form3"
        Me.Text = "Wsr_ems / Source setting"
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.NumericUpDown_B1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.NumericUpDown_G5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
