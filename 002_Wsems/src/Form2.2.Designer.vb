Partial Class Form2
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New Global.System.ComponentModel.Container()
        Me.Run = New Global.System.Windows.Forms.Button()
        Me.Button_Return = New Global.System.Windows.Forms.Button()
        Me.Panel6 = New Global.System.Windows.Forms.Panel()
        Me.Label42 = New Global.System.Windows.Forms.Label()
        Me.Label1 = New Global.System.Windows.Forms.Label()
        Me.Label2 = New Global.System.Windows.Forms.Label()
        Me.Label3 = New Global.System.Windows.Forms.Label()
        Me.Label15 = New Global.System.Windows.Forms.Label()
        Me.Label16 = New Global.System.Windows.Forms.Label()
        Me.Panel8 = New Global.System.Windows.Forms.Panel()
        Me.NumericUpDown_Ic = New Global.System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_Ib = New Global.System.Windows.Forms.NumericUpDown()
        Me.Label46 = New Global.System.Windows.Forms.Label()
        Me.Label47 = New Global.System.Windows.Forms.Label()
        Me.Label44 = New Global.System.Windows.Forms.Label()
        Me.Label43 = New Global.System.Windows.Forms.Label()
        Me.Label41 = New Global.System.Windows.Forms.Label()
        Me.Label17 = New Global.System.Windows.Forms.Label()
        Me.NumericUpDown_B1 = New Global.System.Windows.Forms.NumericUpDown()
        Me.Label4 = New Global.System.Windows.Forms.Label()
        Me.Label_I7 = New Global.System.Windows.Forms.Label()
        Me.Label_I9 = New Global.System.Windows.Forms.Label()
        Me.Label_Ib = New Global.System.Windows.Forms.Label()
        Me.Label_I6 = New Global.System.Windows.Forms.Label()
        Me.Label_I4 = New Global.System.Windows.Forms.Label()
        Me.Label_I3 = New Global.System.Windows.Forms.Label()
        Me.Label_I2 = New Global.System.Windows.Forms.Label()
        Me.Label_I1 = New Global.System.Windows.Forms.Label()
        Me.Label94 = New Global.System.Windows.Forms.Label()
        Me.Label93 = New Global.System.Windows.Forms.Label()
        Me.Label92 = New Global.System.Windows.Forms.Label()
        Me.Label91 = New Global.System.Windows.Forms.Label()
        Me.Label90 = New Global.System.Windows.Forms.Label()
        Me.Label89 = New Global.System.Windows.Forms.Label()
        Me.Label88 = New Global.System.Windows.Forms.Label()
        Me.Label87 = New Global.System.Windows.Forms.Label()
        Me.Label86 = New Global.System.Windows.Forms.Label()
        Me.Label85 = New Global.System.Windows.Forms.Label()
        Me.Label63 = New Global.System.Windows.Forms.Label()
        Me.TextBox_Ia = New Global.System.Windows.Forms.TextBox()
        Me.TextBox_I9 = New Global.System.Windows.Forms.TextBox()
        Me.TextBox_I8 = New Global.System.Windows.Forms.TextBox()
        Me.TextBox_I7 = New Global.System.Windows.Forms.TextBox()
        Me.Label57 = New Global.System.Windows.Forms.Label()
        Me.TextBox_I6 = New Global.System.Windows.Forms.TextBox()
        Me.TextBox_I5 = New Global.System.Windows.Forms.TextBox()
        Me.Label40 = New Global.System.Windows.Forms.Label()
        Me.TextBox_I4 = New Global.System.Windows.Forms.TextBox()
        Me.TextBox_I1 = New Global.System.Windows.Forms.TextBox()
        Me.Label35 = New Global.System.Windows.Forms.Label()
        Me.Label38 = New Global.System.Windows.Forms.Label()
        Me.TextBox_I3 = New Global.System.Windows.Forms.TextBox()
        Me.TextBox_I2 = New Global.System.Windows.Forms.TextBox()
        Me.Label36 = New Global.System.Windows.Forms.Label()
        Me.Label_I5 = New Global.System.Windows.Forms.Label()
        Me.Panel4 = New Global.System.Windows.Forms.Panel()
        Me.Label14 = New Global.System.Windows.Forms.Label()
        Me.Label13 = New Global.System.Windows.Forms.Label()
        Me.Label12 = New Global.System.Windows.Forms.Label()
        Me.Label9 = New Global.System.Windows.Forms.Label()
        Me.TextBox_SP2 = New Global.System.Windows.Forms.TextBox()
        Me.CheckBox_SP0 = New Global.System.Windows.Forms.CheckBox()
        Me.Label116 = New Global.System.Windows.Forms.Label()
        Me.Label117 = New Global.System.Windows.Forms.Label()
        Me.Label104 = New Global.System.Windows.Forms.Label()
        Me.Label103 = New Global.System.Windows.Forms.Label()
        Me.NumericUpDown_SP1 = New Global.System.Windows.Forms.NumericUpDown()
        Me.Label29 = New Global.System.Windows.Forms.Label()
        Me.TextBox_SP3 = New Global.System.Windows.Forms.TextBox()
        Me.Label32 = New Global.System.Windows.Forms.Label()
        Me.Label11 = New Global.System.Windows.Forms.Label()
        Me.Panel3 = New Global.System.Windows.Forms.Panel()
        Me.Label10 = New Global.System.Windows.Forms.Label()
        Me.Label45 = New Global.System.Windows.Forms.Label()
        Me.NumericUpDown_F1 = New Global.System.Windows.Forms.NumericUpDown()
        Me.Label54 = New Global.System.Windows.Forms.Label()
        Me.CheckBox_F = New Global.System.Windows.Forms.CheckBox()
        Me.Label101 = New Global.System.Windows.Forms.Label()
        Me.Label100 = New Global.System.Windows.Forms.Label()
        Me.Label99 = New Global.System.Windows.Forms.Label()
        Me.Label110 = New Global.System.Windows.Forms.Label()
        Me.Label113 = New Global.System.Windows.Forms.Label()
        Me.Label27 = New Global.System.Windows.Forms.Label()
        Me.TextBox_F3 = New Global.System.Windows.Forms.TextBox()
        Me.TextBox_F2 = New Global.System.Windows.Forms.TextBox()
        Me.Panel2 = New Global.System.Windows.Forms.Panel()
        Me.CheckBox_SC0 = New Global.System.Windows.Forms.CheckBox()
        Me.Label98 = New Global.System.Windows.Forms.Label()
        Me.Label97 = New Global.System.Windows.Forms.Label()
        Me.Label61 = New Global.System.Windows.Forms.Label()
        Me.Label65 = New Global.System.Windows.Forms.Label()
        Me.Label67 = New Global.System.Windows.Forms.Label()
        Me.Label96 = New Global.System.Windows.Forms.Label()
        Me.Label95 = New Global.System.Windows.Forms.Label()
        Me.NumericUpDown_SC3 = New Global.System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_SC2 = New Global.System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_SC1 = New Global.System.Windows.Forms.NumericUpDown()
        Me.Panel1 = New Global.System.Windows.Forms.Panel()
        Me.Label26 = New Global.System.Windows.Forms.Label()
        Me.ListBox_L7 = New Global.System.Windows.Forms.ListBox()
        Me.ListBox_L6 = New Global.System.Windows.Forms.ListBox()
        Me.Label_L7 = New Global.System.Windows.Forms.Label()
        Me.Label_L6 = New Global.System.Windows.Forms.Label()
        Me.Label81 = New Global.System.Windows.Forms.Label()
        Me.Label84 = New Global.System.Windows.Forms.Label()
        Me.Label49 = New Global.System.Windows.Forms.Label()
        Me.Label83 = New Global.System.Windows.Forms.Label()
        Me.Label39 = New Global.System.Windows.Forms.Label()
        Me.Label31 = New Global.System.Windows.Forms.Label()
        Me.Label34 = New Global.System.Windows.Forms.Label()
        Me.Label28 = New Global.System.Windows.Forms.Label()
        Me.Label82 = New Global.System.Windows.Forms.Label()
        Me.Label8 = New Global.System.Windows.Forms.Label()
        Me.Label7 = New Global.System.Windows.Forms.Label()
        Me.ListBox_L3 = New Global.System.Windows.Forms.ListBox()
        Me.TextBox_L2 = New Global.System.Windows.Forms.TextBox()
        Me.TextBox_L5 = New Global.System.Windows.Forms.TextBox()
        Me.ListBox_L4 = New Global.System.Windows.Forms.ListBox()
        Me.ListBox_L1 = New Global.System.Windows.Forms.ListBox()
        Me.Label80 = New Global.System.Windows.Forms.Label()
        Me.Panel7 = New Global.System.Windows.Forms.Panel()
        Me.ListBox_G9 = New Global.System.Windows.Forms.ListBox()
        Me.Label55 = New Global.System.Windows.Forms.Label()
        Me.ListBox_G7 = New Global.System.Windows.Forms.ListBox()
        Me.Label33 = New Global.System.Windows.Forms.Label()
        Me.Label37 = New Global.System.Windows.Forms.Label()
        Me.Label73 = New Global.System.Windows.Forms.Label()
        Me.Label53 = New Global.System.Windows.Forms.Label()
        Me.TextBox_G6 = New Global.System.Windows.Forms.TextBox()
        Me.Label23 = New Global.System.Windows.Forms.Label()
        Me.NumericUpDown_G2 = New Global.System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_G8 = New Global.System.Windows.Forms.NumericUpDown()
        Me.Label52 = New Global.System.Windows.Forms.Label()
        Me.Label51 = New Global.System.Windows.Forms.Label()
        Me.Label21 = New Global.System.Windows.Forms.Label()
        Me.Label68 = New Global.System.Windows.Forms.Label()
        Me.ListBox_G1 = New Global.System.Windows.Forms.ListBox()
        Me.Label50 = New Global.System.Windows.Forms.Label()
        Me.Label48 = New Global.System.Windows.Forms.Label()
        Me.Label22 = New Global.System.Windows.Forms.Label()
        Me.Label18 = New Global.System.Windows.Forms.Label()
        Me.Label30 = New Global.System.Windows.Forms.Label()
        Me.Label6 = New Global.System.Windows.Forms.Label()
        Me.Label5 = New Global.System.Windows.Forms.Label()
        Me.Label24 = New Global.System.Windows.Forms.Label()
        Me.Label20 = New Global.System.Windows.Forms.Label()
        Me.Label19 = New Global.System.Windows.Forms.Label()
        Me.Label25 = New Global.System.Windows.Forms.Label()
        Me.Label74 = New Global.System.Windows.Forms.Label()
        Me.Label71 = New Global.System.Windows.Forms.Label()
        Me.Label70 = New Global.System.Windows.Forms.Label()
        Me.Label69 = New Global.System.Windows.Forms.Label()
        Me.ListBox_G5 = New Global.System.Windows.Forms.ListBox()
        Me.ListBox_G4 = New Global.System.Windows.Forms.ListBox()
        Me.NumericUpDown_G3 = New Global.System.Windows.Forms.NumericUpDown()
        Me.OpenFileDialog1 = New Global.System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New Global.System.Windows.Forms.SaveFileDialog()
        Me.Panel13 = New Global.System.Windows.Forms.Panel()
        Me.RadioButton_yz = New Global.System.Windows.Forms.RadioButton()
        Me.RadioButton_xz = New Global.System.Windows.Forms.RadioButton()
        Me.Transfer = New Global.System.Windows.Forms.Button()
        Me.ToolTip1 = New Global.System.Windows.Forms.ToolTip(Me.components)
        Me.Serial = New Global.System.Windows.Forms.Button()
        Me.Save = New Global.System.Windows.Forms.Button()
        Me.ListBox2 = New Global.System.Windows.Forms.ListBox()
        Me.Panel6.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.NumericUpDown_Ic, Global.System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_Ib, Global.System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_B1, Global.System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.NumericUpDown_SP1, Global.System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.NumericUpDown_F1, Global.System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.NumericUpDown_SC3, Global.System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_SC2, Global.System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_SC1, Global.System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.NumericUpDown_G2, Global.System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_G8, Global.System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_G3, Global.System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel13.SuspendLayout()
        Me.SuspendLayout()
        '
        'Run
        '
        Me.Run.BackColor = Global.System.Drawing.SystemColors.Control
        Me.Run.Font = New Global.System.Drawing.Font("Times New Roman", 11.25!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Run.Location = New Global.System.Drawing.Point(7, 5)
        Me.Run.Name = "Run"
        Me.Run.Size = New Global.System.Drawing.Size(68, 30)
        Me.Run.TabIndex = 1395
        Me.Run.Text = "Run"
        Me.Run.UseVisualStyleBackColor = False
        '
        'Button_Return
        '
        Me.Button_Return.BackColor = Global.System.Drawing.SystemColors.Control
        Me.Button_Return.Font = New Global.System.Drawing.Font("Times New Roman", 11.25!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Return.Location = New Global.System.Drawing.Point(79, 5)
        Me.Button_Return.Name = "Button_Return"
        Me.Button_Return.Size = New Global.System.Drawing.Size(68, 30)
        Me.Button_Return.TabIndex = 1397
        Me.Button_Return.Text = "Return"
        Me.Button_Return.UseVisualStyleBackColor = False
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = Global.System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Label42)
        Me.Panel6.Controls.Add(Me.Label1)
        Me.Panel6.Controls.Add(Me.Label2)
        Me.Panel6.Controls.Add(Me.Label3)
        Me.Panel6.Controls.Add(Me.Label15)
        Me.Panel6.Controls.Add(Me.Label16)
        Me.Panel6.Controls.Add(Me.Panel8)
        Me.Panel6.Controls.Add(Me.Panel4)
        Me.Panel6.Controls.Add(Me.Panel3)
        Me.Panel6.Controls.Add(Me.Panel2)
        Me.Panel6.Controls.Add(Me.Panel1)
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Location = New Global.System.Drawing.Point(3, 75)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New Global.System.Drawing.Size(300, 700)
        Me.Panel6.TabIndex = 1398
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New Global.System.Drawing.Point(120, 311)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New Global.System.Drawing.Size(91, 15)
        Me.Label42.TabIndex = 200
        Me.Label42.Text = "Light-producing"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New Global.System.Drawing.Point(217, 546)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New Global.System.Drawing.Size(58, 15)
        Me.Label1.TabIndex = 240
        Me.Label1.Text = "Spectrum"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New Global.System.Drawing.Point(117, 546)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New Global.System.Drawing.Size(52, 15)
        Me.Label2.TabIndex = 241
        Me.Label2.Text = "Far field"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New Global.System.Drawing.Point(7, 546)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New Global.System.Drawing.Size(89, 15)
        Me.Label3.TabIndex = 242
        Me.Label3.Text = "Scattering field"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New Global.System.Drawing.Point(183, 1)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New Global.System.Drawing.Size(60, 15)
        Me.Label15.TabIndex = 198
        Me.Label15.Text = "Excitation"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New Global.System.Drawing.Point(37, 1)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New Global.System.Drawing.Size(50, 15)
        Me.Label16.TabIndex = 199
        Me.Label16.Text = "General"
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = Global.System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.NumericUpDown_Ic)
        Me.Panel8.Controls.Add(Me.NumericUpDown_Ib)
        Me.Panel8.Controls.Add(Me.Label46)
        Me.Panel8.Controls.Add(Me.Label47)
        Me.Panel8.Controls.Add(Me.Label44)
        Me.Panel8.Controls.Add(Me.Label43)
        Me.Panel8.Controls.Add(Me.Label41)
        Me.Panel8.Controls.Add(Me.Label17)
        Me.Panel8.Controls.Add(Me.NumericUpDown_B1)
        Me.Panel8.Controls.Add(Me.Label4)
        Me.Panel8.Controls.Add(Me.Label_I7)
        Me.Panel8.Controls.Add(Me.Label_I9)
        Me.Panel8.Controls.Add(Me.Label_Ib)
        Me.Panel8.Controls.Add(Me.Label_I6)
        Me.Panel8.Controls.Add(Me.Label_I4)
        Me.Panel8.Controls.Add(Me.Label_I3)
        Me.Panel8.Controls.Add(Me.Label_I2)
        Me.Panel8.Controls.Add(Me.Label_I1)
        Me.Panel8.Controls.Add(Me.Label94)
        Me.Panel8.Controls.Add(Me.Label93)
        Me.Panel8.Controls.Add(Me.Label92)
        Me.Panel8.Controls.Add(Me.Label91)
        Me.Panel8.Controls.Add(Me.Label90)
        Me.Panel8.Controls.Add(Me.Label89)
        Me.Panel8.Controls.Add(Me.Label88)
        Me.Panel8.Controls.Add(Me.Label87)
        Me.Panel8.Controls.Add(Me.Label86)
        Me.Panel8.Controls.Add(Me.Label85)
        Me.Panel8.Controls.Add(Me.Label63)
        Me.Panel8.Controls.Add(Me.TextBox_Ia)
        Me.Panel8.Controls.Add(Me.TextBox_I9)
        Me.Panel8.Controls.Add(Me.TextBox_I8)
        Me.Panel8.Controls.Add(Me.TextBox_I7)
        Me.Panel8.Controls.Add(Me.Label57)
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
        Me.Panel8.Controls.Add(Me.Label_I5)
        Me.Panel8.Location = New Global.System.Drawing.Point(3, 318)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New Global.System.Drawing.Size(292, 225)
        Me.Panel8.TabIndex = 186
        '
        'NumericUpDown_Ic
        '
        Me.NumericUpDown_Ic.Location = New Global.System.Drawing.Point(217, 201)
        Me.NumericUpDown_Ic.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDown_Ic.Name = "NumericUpDown_Ic"
        Me.NumericUpDown_Ic.Size = New Global.System.Drawing.Size(36, 19)
        Me.NumericUpDown_Ic.TabIndex = 320
        '
        'NumericUpDown_Ib
        '
        Me.NumericUpDown_Ib.Location = New Global.System.Drawing.Point(114, 201)
        Me.NumericUpDown_Ib.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDown_Ib.Name = "NumericUpDown_Ib"
        Me.NumericUpDown_Ib.Size = New Global.System.Drawing.Size(36, 19)
        Me.NumericUpDown_Ib.TabIndex = 319
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New Global.System.Drawing.Point(156, 179)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New Global.System.Drawing.Size(24, 15)
        Me.Label46.TabIndex = 318
        Me.Label46.Text = "μm"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New Global.System.Drawing.Point(156, 134)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New Global.System.Drawing.Size(24, 15)
        Me.Label47.TabIndex = 317
        Me.Label47.Text = "μm"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New Global.System.Drawing.Point(1, 202)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New Global.System.Drawing.Size(75, 15)
        Me.Label44.TabIndex = 316
        Me.Label44.Text = "Spread mode"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label43.Location = New Global.System.Drawing.Point(188, 202)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New Global.System.Drawing.Size(26, 15)
        Me.Label43.TabIndex = 315
        Me.Label43.Text = "kpy"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label41.Location = New Global.System.Drawing.Point(86, 202)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New Global.System.Drawing.Size(26, 15)
        Me.Label41.TabIndex = 314
        Me.Label41.Text = "kpx"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label17.Location = New Global.System.Drawing.Point(190, 12)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New Global.System.Drawing.Size(31, 15)
        Me.Label17.TabIndex = 311
        Me.Label17.Text = "kl=1"
        '
        'NumericUpDown_B1
        '
        Me.NumericUpDown_B1.Location = New Global.System.Drawing.Point(147, 10)
        Me.NumericUpDown_B1.Name = "NumericUpDown_B1"
        Me.NumericUpDown_B1.Size = New Global.System.Drawing.Size(40, 19)
        Me.NumericUpDown_B1.TabIndex = 306
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New Global.System.Drawing.Point(2, 134)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New Global.System.Drawing.Size(76, 15)
        Me.Label4.TabIndex = 282
        Me.Label4.Text = "Spread width"
        '
        'Label_I7
        '
        Me.Label_I7.AutoSize = True
        Me.Label_I7.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_I7.Location = New Global.System.Drawing.Point(2, 156)
        Me.Label_I7.Name = "Label_I7"
        Me.Label_I7.Size = New Global.System.Drawing.Size(79, 15)
        Me.Label_I7.TabIndex = 280
        Me.Label_I7.Text = "Rim intensity"
        '
        'Label_I9
        '
        Me.Label_I9.AutoSize = True
        Me.Label_I9.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_I9.Location = New Global.System.Drawing.Point(2, 179)
        Me.Label_I9.Name = "Label_I9"
        Me.Label_I9.Size = New Global.System.Drawing.Size(71, 15)
        Me.Label_I9.TabIndex = 277
        Me.Label_I9.Text = "Shift length"
        '
        'Label_Ib
        '
        Me.Label_Ib.AutoSize = True
        Me.Label_Ib.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Ib.Location = New Global.System.Drawing.Point(2, 11)
        Me.Label_Ib.Name = "Label_Ib"
        Me.Label_Ib.Size = New Global.System.Drawing.Size(140, 15)
        Me.Label_Ib.TabIndex = 279
        Me.Label_Ib.Text = "Source position layer No."
        '
        'Label_I6
        '
        Me.Label_I6.AutoSize = True
        Me.Label_I6.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_I6.Location = New Global.System.Drawing.Point(216, 115)
        Me.Label_I6.Name = "Label_I6"
        Me.Label_I6.Size = New Global.System.Drawing.Size(37, 15)
        Me.Label_I6.TabIndex = 275
        Me.Label_I6.Text = "y-way"
        '
        'Label_I4
        '
        Me.Label_I4.AutoSize = True
        Me.Label_I4.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_I4.Location = New Global.System.Drawing.Point(2, 97)
        Me.Label_I4.Name = "Label_I4"
        Me.Label_I4.Size = New Global.System.Drawing.Size(104, 15)
        Me.Label_I4.TabIndex = 268
        Me.Label_I4.Text = "Polarization angle"
        '
        'Label_I3
        '
        Me.Label_I3.AutoSize = True
        Me.Label_I3.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_I3.Location = New Global.System.Drawing.Point(2, 75)
        Me.Label_I3.Name = "Label_I3"
        Me.Label_I3.Size = New Global.System.Drawing.Size(92, 15)
        Me.Label_I3.TabIndex = 270
        Me.Label_I3.Text = "Argument angle"
        '
        'Label_I2
        '
        Me.Label_I2.AutoSize = True
        Me.Label_I2.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_I2.Location = New Global.System.Drawing.Point(2, 55)
        Me.Label_I2.Name = "Label_I2"
        Me.Label_I2.Size = New Global.System.Drawing.Size(85, 15)
        Me.Label_I2.TabIndex = 271
        Me.Label_I2.Text = "Azimuth angle"
        '
        'Label_I1
        '
        Me.Label_I1.AutoSize = True
        Me.Label_I1.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_I1.Location = New Global.System.Drawing.Point(2, 32)
        Me.Label_I1.Name = "Label_I1"
        Me.Label_I1.Size = New Global.System.Drawing.Size(68, 15)
        Me.Label_I1.TabIndex = 269
        Me.Label_I1.Text = "Wavelength"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label94.Location = New Global.System.Drawing.Point(188, 179)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New Global.System.Drawing.Size(24, 15)
        Me.Label94.TabIndex = 243
        Me.Label94.Text = "sy0"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label93.Location = New Global.System.Drawing.Point(86, 179)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New Global.System.Drawing.Size(24, 15)
        Me.Label93.TabIndex = 242
        Me.Label93.Text = "sx0"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label92.Location = New Global.System.Drawing.Point(188, 156)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New Global.System.Drawing.Size(28, 15)
        Me.Label92.TabIndex = 241
        Me.Label92.Text = "yrm"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label91.Location = New Global.System.Drawing.Point(86, 156)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New Global.System.Drawing.Size(28, 15)
        Me.Label91.TabIndex = 240
        Me.Label91.Text = "xrm"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label90.Location = New Global.System.Drawing.Point(188, 135)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New Global.System.Drawing.Size(27, 15)
        Me.Label90.TabIndex = 239
        Me.Label90.Text = "wy0"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label89.Location = New Global.System.Drawing.Point(86, 134)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New Global.System.Drawing.Size(27, 15)
        Me.Label89.TabIndex = 238
        Me.Label89.Text = "wx0"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label88.Location = New Global.System.Drawing.Point(115, 97)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New Global.System.Drawing.Size(23, 15)
        Me.Label88.TabIndex = 237
        Me.Label88.Text = "gm"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label87.Location = New Global.System.Drawing.Point(115, 76)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New Global.System.Drawing.Size(15, 15)
        Me.Label87.TabIndex = 236
        Me.Label87.Text = "fi"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label86.Location = New Global.System.Drawing.Point(115, 54)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New Global.System.Drawing.Size(18, 15)
        Me.Label86.TabIndex = 235
        Me.Label86.Text = "th"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label85.Location = New Global.System.Drawing.Point(115, 32)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New Global.System.Drawing.Size(30, 15)
        Me.Label85.TabIndex = 234
        Me.Label85.Text = "Lam"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New Global.System.Drawing.Point(258, 179)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New Global.System.Drawing.Size(24, 15)
        Me.Label63.TabIndex = 233
        Me.Label63.Text = "μm"
        '
        'TextBox_Ia
        '
        Me.TextBox_Ia.Location = New Global.System.Drawing.Point(216, 178)
        Me.TextBox_Ia.Name = "TextBox_Ia"
        Me.TextBox_Ia.RightToLeft = Global.System.Windows.Forms.RightToLeft.No
        Me.TextBox_Ia.Size = New Global.System.Drawing.Size(42, 19)
        Me.TextBox_Ia.TabIndex = 231
        Me.TextBox_Ia.Text = "0.00"
        '
        'TextBox_I9
        '
        Me.TextBox_I9.Location = New Global.System.Drawing.Point(114, 178)
        Me.TextBox_I9.Name = "TextBox_I9"
        Me.TextBox_I9.RightToLeft = Global.System.Windows.Forms.RightToLeft.No
        Me.TextBox_I9.Size = New Global.System.Drawing.Size(42, 19)
        Me.TextBox_I9.TabIndex = 229
        Me.TextBox_I9.Text = "0.00"
        '
        'TextBox_I8
        '
        Me.TextBox_I8.Location = New Global.System.Drawing.Point(216, 156)
        Me.TextBox_I8.Name = "TextBox_I8"
        Me.TextBox_I8.RightToLeft = Global.System.Windows.Forms.RightToLeft.No
        Me.TextBox_I8.Size = New Global.System.Drawing.Size(42, 19)
        Me.TextBox_I8.TabIndex = 227
        Me.TextBox_I8.Text = "0.00"
        '
        'TextBox_I7
        '
        Me.TextBox_I7.Location = New Global.System.Drawing.Point(114, 155)
        Me.TextBox_I7.Name = "TextBox_I7"
        Me.TextBox_I7.RightToLeft = Global.System.Windows.Forms.RightToLeft.No
        Me.TextBox_I7.Size = New Global.System.Drawing.Size(42, 19)
        Me.TextBox_I7.TabIndex = 224
        Me.TextBox_I7.Text = "0.00"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New Global.System.Drawing.Point(258, 134)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New Global.System.Drawing.Size(24, 15)
        Me.Label57.TabIndex = 222
        Me.Label57.Text = "μm"
        '
        'TextBox_I6
        '
        Me.TextBox_I6.Location = New Global.System.Drawing.Point(216, 134)
        Me.TextBox_I6.Name = "TextBox_I6"
        Me.TextBox_I6.RightToLeft = Global.System.Windows.Forms.RightToLeft.No
        Me.TextBox_I6.Size = New Global.System.Drawing.Size(42, 19)
        Me.TextBox_I6.TabIndex = 221
        Me.TextBox_I6.Text = "1.00"
        '
        'TextBox_I5
        '
        Me.TextBox_I5.Location = New Global.System.Drawing.Point(114, 133)
        Me.TextBox_I5.Name = "TextBox_I5"
        Me.TextBox_I5.RightToLeft = Global.System.Windows.Forms.RightToLeft.No
        Me.TextBox_I5.Size = New Global.System.Drawing.Size(42, 19)
        Me.TextBox_I5.TabIndex = 218
        Me.TextBox_I5.Text = "1.00"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New Global.System.Drawing.Point(190, 98)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New Global.System.Drawing.Size(25, 15)
        Me.Label40.TabIndex = 216
        Me.Label40.Text = "deg"
        '
        'TextBox_I4
        '
        Me.TextBox_I4.Location = New Global.System.Drawing.Point(146, 97)
        Me.TextBox_I4.Name = "TextBox_I4"
        Me.TextBox_I4.RightToLeft = Global.System.Windows.Forms.RightToLeft.No
        Me.TextBox_I4.Size = New Global.System.Drawing.Size(42, 19)
        Me.TextBox_I4.TabIndex = 215
        Me.TextBox_I4.Text = "0.0"
        '
        'TextBox_I1
        '
        Me.TextBox_I1.Location = New Global.System.Drawing.Point(146, 31)
        Me.TextBox_I1.Name = "TextBox_I1"
        Me.TextBox_I1.RightToLeft = Global.System.Windows.Forms.RightToLeft.No
        Me.TextBox_I1.Size = New Global.System.Drawing.Size(42, 19)
        Me.TextBox_I1.TabIndex = 200
        Me.TextBox_I1.Text = "0.50"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New Global.System.Drawing.Point(190, 34)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New Global.System.Drawing.Size(24, 15)
        Me.Label35.TabIndex = 201
        Me.Label35.Text = "μm"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New Global.System.Drawing.Point(190, 77)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New Global.System.Drawing.Size(25, 15)
        Me.Label38.TabIndex = 213
        Me.Label38.Text = "deg"
        '
        'TextBox_I3
        '
        Me.TextBox_I3.Location = New Global.System.Drawing.Point(146, 75)
        Me.TextBox_I3.Name = "TextBox_I3"
        Me.TextBox_I3.RightToLeft = Global.System.Windows.Forms.RightToLeft.No
        Me.TextBox_I3.Size = New Global.System.Drawing.Size(42, 19)
        Me.TextBox_I3.TabIndex = 212
        Me.TextBox_I3.Text = "0.0"
        '
        'TextBox_I2
        '
        Me.TextBox_I2.Location = New Global.System.Drawing.Point(146, 53)
        Me.TextBox_I2.Name = "TextBox_I2"
        Me.TextBox_I2.RightToLeft = Global.System.Windows.Forms.RightToLeft.No
        Me.TextBox_I2.Size = New Global.System.Drawing.Size(42, 19)
        Me.TextBox_I2.TabIndex = 209
        Me.TextBox_I2.Text = "0.0"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New Global.System.Drawing.Point(190, 55)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New Global.System.Drawing.Size(25, 15)
        Me.Label36.TabIndex = 210
        Me.Label36.Text = "deg"
        '
        'Label_I5
        '
        Me.Label_I5.AutoSize = True
        Me.Label_I5.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_I5.Location = New Global.System.Drawing.Point(115, 114)
        Me.Label_I5.Name = "Label_I5"
        Me.Label_I5.Size = New Global.System.Drawing.Size(37, 15)
        Me.Label_I5.TabIndex = 267
        Me.Label_I5.Text = "x-way"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = Global.System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.TextBox_SP2)
        Me.Panel4.Controls.Add(Me.CheckBox_SP0)
        Me.Panel4.Controls.Add(Me.Label116)
        Me.Panel4.Controls.Add(Me.Label117)
        Me.Panel4.Controls.Add(Me.Label104)
        Me.Panel4.Controls.Add(Me.Label103)
        Me.Panel4.Controls.Add(Me.NumericUpDown_SP1)
        Me.Panel4.Controls.Add(Me.Label29)
        Me.Panel4.Controls.Add(Me.TextBox_SP3)
        Me.Panel4.Controls.Add(Me.Label32)
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Location = New Global.System.Drawing.Point(196, 554)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New Global.System.Drawing.Size(100, 141)
        Me.Panel4.TabIndex = 184
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New Global.System.Drawing.Point(15, 78)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New Global.System.Drawing.Size(32, 15)
        Me.Label14.TabIndex = 293
        Me.Label14.Text = "from"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New Global.System.Drawing.Point(72, 93)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New Global.System.Drawing.Size(24, 15)
        Me.Label13.TabIndex = 292
        Me.Label13.Text = "μm"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label12.Location = New Global.System.Drawing.Point(48, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New Global.System.Drawing.Size(29, 15)
        Me.Label12.TabIndex = 291
        Me.Label12.Text = "krm"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label9.Location = New Global.System.Drawing.Point(2, 92)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New Global.System.Drawing.Size(28, 15)
        Me.Label9.TabIndex = 287
        Me.Label9.Text = "rm1"
        '
        'TextBox_SP2
        '
        Me.TextBox_SP2.Location = New Global.System.Drawing.Point(36, 92)
        Me.TextBox_SP2.Name = "TextBox_SP2"
        Me.TextBox_SP2.RightToLeft = Global.System.Windows.Forms.RightToLeft.Yes
        Me.TextBox_SP2.Size = New Global.System.Drawing.Size(36, 19)
        Me.TextBox_SP2.TabIndex = 285
        Me.TextBox_SP2.Text = "0.10"
        Me.TextBox_SP2.TextAlign = Global.System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox_SP0
        '
        Me.CheckBox_SP0.AutoSize = True
        Me.CheckBox_SP0.FlatStyle = Global.System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox_SP0.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_SP0.Location = New Global.System.Drawing.Point(7, 7)
        Me.CheckBox_SP0.Name = "CheckBox_SP0"
        Me.CheckBox_SP0.Size = New Global.System.Drawing.Size(40, 19)
        Me.CheckBox_SP0.TabIndex = 283
        Me.CheckBox_SP0.Text = "On"
        Me.CheckBox_SP0.UseVisualStyleBackColor = True
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.Location = New Global.System.Drawing.Point(2, 26)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New Global.System.Drawing.Size(95, 15)
        Me.Label116.TabIndex = 282
        Me.Label116.Text = "Division number"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.Location = New Global.System.Drawing.Point(2, 63)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New Global.System.Drawing.Size(66, 15)
        Me.Label117.TabIndex = 281
        Me.Label117.Text = "Lam_range"
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label104.Location = New Global.System.Drawing.Point(2, 118)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New Global.System.Drawing.Size(28, 15)
        Me.Label104.TabIndex = 239
        Me.Label104.Text = "rm2"
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label103.Location = New Global.System.Drawing.Point(2, 43)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New Global.System.Drawing.Size(29, 15)
        Me.Label103.TabIndex = 238
        Me.Label103.Text = "nrm"
        '
        'NumericUpDown_SP1
        '
        Me.NumericUpDown_SP1.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown_SP1.Location = New Global.System.Drawing.Point(31, 43)
        Me.NumericUpDown_SP1.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDown_SP1.Name = "NumericUpDown_SP1"
        Me.NumericUpDown_SP1.Size = New Global.System.Drawing.Size(42, 19)
        Me.NumericUpDown_SP1.TabIndex = 208
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New Global.System.Drawing.Point(72, 119)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New Global.System.Drawing.Size(24, 15)
        Me.Label29.TabIndex = 206
        Me.Label29.Text = "μm"
        '
        'TextBox_SP3
        '
        Me.TextBox_SP3.Location = New Global.System.Drawing.Point(36, 117)
        Me.TextBox_SP3.Name = "TextBox_SP3"
        Me.TextBox_SP3.RightToLeft = Global.System.Windows.Forms.RightToLeft.Yes
        Me.TextBox_SP3.Size = New Global.System.Drawing.Size(36, 19)
        Me.TextBox_SP3.TabIndex = 204
        Me.TextBox_SP3.Text = "0.10"
        Me.TextBox_SP3.TextAlign = Global.System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New Global.System.Drawing.Point(8, 82)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New Global.System.Drawing.Size(0, 15)
        Me.Label32.TabIndex = 181
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New Global.System.Drawing.Point(20, 105)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New Global.System.Drawing.Size(17, 15)
        Me.Label11.TabIndex = 288
        Me.Label11.Text = "to"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = Global.System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.Label45)
        Me.Panel3.Controls.Add(Me.NumericUpDown_F1)
        Me.Panel3.Controls.Add(Me.Label54)
        Me.Panel3.Controls.Add(Me.CheckBox_F)
        Me.Panel3.Controls.Add(Me.Label101)
        Me.Panel3.Controls.Add(Me.Label100)
        Me.Panel3.Controls.Add(Me.Label99)
        Me.Panel3.Controls.Add(Me.Label110)
        Me.Panel3.Controls.Add(Me.Label113)
        Me.Panel3.Controls.Add(Me.Label27)
        Me.Panel3.Controls.Add(Me.TextBox_F3)
        Me.Panel3.Controls.Add(Me.TextBox_F2)
        Me.Panel3.Location = New Global.System.Drawing.Point(98, 554)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New Global.System.Drawing.Size(95, 141)
        Me.Panel3.TabIndex = 183
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label10.Location = New Global.System.Drawing.Point(47, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New Global.System.Drawing.Size(22, 15)
        Me.Label10.TabIndex = 286
        Me.Label10.Text = "kff"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New Global.System.Drawing.Point(66, 82)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New Global.System.Drawing.Size(25, 15)
        Me.Label45.TabIndex = 285
        Me.Label45.Text = "deg"
        '
        'NumericUpDown_F1
        '
        Me.NumericUpDown_F1.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown_F1.Location = New Global.System.Drawing.Point(32, 42)
        Me.NumericUpDown_F1.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.NumericUpDown_F1.Name = "NumericUpDown_F1"
        Me.NumericUpDown_F1.Size = New Global.System.Drawing.Size(42, 19)
        Me.NumericUpDown_F1.TabIndex = 284
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New Global.System.Drawing.Point(0, 25)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New Global.System.Drawing.Size(94, 15)
        Me.Label54.TabIndex = 283
        Me.Label54.Text = "Division nomber"
        '
        'CheckBox_F
        '
        Me.CheckBox_F.AutoSize = True
        Me.CheckBox_F.FlatStyle = Global.System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox_F.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_F.Location = New Global.System.Drawing.Point(5, 6)
        Me.CheckBox_F.Name = "CheckBox_F"
        Me.CheckBox_F.Size = New Global.System.Drawing.Size(40, 19)
        Me.CheckBox_F.TabIndex = 282
        Me.CheckBox_F.Text = "On"
        Me.CheckBox_F.UseVisualStyleBackColor = True
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label101.Location = New Global.System.Drawing.Point(2, 117)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New Global.System.Drawing.Size(19, 15)
        Me.Label101.TabIndex = 238
        Me.Label101.Text = "fif"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label100.Location = New Global.System.Drawing.Point(2, 82)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New Global.System.Drawing.Size(22, 15)
        Me.Label100.TabIndex = 237
        Me.Label100.Text = "thf"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label99.Location = New Global.System.Drawing.Point(2, 43)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New Global.System.Drawing.Size(22, 15)
        Me.Label99.TabIndex = 236
        Me.Label99.Text = "nff"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New Global.System.Drawing.Point(2, 100)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New Global.System.Drawing.Size(60, 15)
        Me.Label110.TabIndex = 280
        Me.Label110.Text = "Argument"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.Location = New Global.System.Drawing.Point(2, 63)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New Global.System.Drawing.Size(72, 15)
        Me.Label113.TabIndex = 277
        Me.Label113.Text = "Initial angle"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New Global.System.Drawing.Point(66, 117)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New Global.System.Drawing.Size(25, 15)
        Me.Label27.TabIndex = 207
        Me.Label27.Text = "deg"
        '
        'TextBox_F3
        '
        Me.TextBox_F3.Location = New Global.System.Drawing.Point(27, 116)
        Me.TextBox_F3.Name = "TextBox_F3"
        Me.TextBox_F3.RightToLeft = Global.System.Windows.Forms.RightToLeft.No
        Me.TextBox_F3.Size = New Global.System.Drawing.Size(42, 19)
        Me.TextBox_F3.TabIndex = 205
        Me.TextBox_F3.Text = "0.0"
        '
        'TextBox_F2
        '
        Me.TextBox_F2.Location = New Global.System.Drawing.Point(25, 80)
        Me.TextBox_F2.Name = "TextBox_F2"
        Me.TextBox_F2.RightToLeft = Global.System.Windows.Forms.RightToLeft.No
        Me.TextBox_F2.Size = New Global.System.Drawing.Size(42, 19)
        Me.TextBox_F2.TabIndex = 204
        Me.TextBox_F2.Text = "-180.0"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = Global.System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.CheckBox_SC0)
        Me.Panel2.Controls.Add(Me.Label98)
        Me.Panel2.Controls.Add(Me.Label97)
        Me.Panel2.Controls.Add(Me.Label61)
        Me.Panel2.Controls.Add(Me.Label65)
        Me.Panel2.Controls.Add(Me.Label67)
        Me.Panel2.Controls.Add(Me.Label96)
        Me.Panel2.Controls.Add(Me.Label95)
        Me.Panel2.Controls.Add(Me.NumericUpDown_SC3)
        Me.Panel2.Controls.Add(Me.NumericUpDown_SC2)
        Me.Panel2.Controls.Add(Me.NumericUpDown_SC1)
        Me.Panel2.Location = New Global.System.Drawing.Point(4, 554)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New Global.System.Drawing.Size(91, 141)
        Me.Panel2.TabIndex = 182
        '
        'CheckBox_SC0
        '
        Me.CheckBox_SC0.AutoSize = True
        Me.CheckBox_SC0.FlatStyle = Global.System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox_SC0.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_SC0.Location = New Global.System.Drawing.Point(5, 7)
        Me.CheckBox_SC0.Name = "CheckBox_SC0"
        Me.CheckBox_SC0.Size = New Global.System.Drawing.Size(40, 19)
        Me.CheckBox_SC0.TabIndex = 283
        Me.CheckBox_SC0.Text = "On"
        Me.CheckBox_SC0.UseVisualStyleBackColor = True
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label98.Location = New Global.System.Drawing.Point(17, 116)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New Global.System.Drawing.Size(17, 15)
        Me.Label98.TabIndex = 238
        Me.Label98.Text = "lz"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label97.Location = New Global.System.Drawing.Point(17, 79)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New Global.System.Drawing.Size(17, 15)
        Me.Label97.TabIndex = 237
        Me.Label97.Text = "ly"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New Global.System.Drawing.Point(2, 61)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New Global.System.Drawing.Size(88, 15)
        Me.Label61.TabIndex = 276
        Me.Label61.Text = "y-layer number"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New Global.System.Drawing.Point(2, 98)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New Global.System.Drawing.Size(88, 15)
        Me.Label65.TabIndex = 274
        Me.Label65.Text = "z-layer number"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New Global.System.Drawing.Point(2, 25)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New Global.System.Drawing.Size(88, 15)
        Me.Label67.TabIndex = 272
        Me.Label67.Text = "x-layer number"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label96.Location = New Global.System.Drawing.Point(17, 42)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New Global.System.Drawing.Size(17, 15)
        Me.Label96.TabIndex = 236
        Me.Label96.Text = "lx"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label95.Location = New Global.System.Drawing.Point(48, 9)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New Global.System.Drawing.Size(28, 15)
        Me.Label95.TabIndex = 235
        Me.Label95.Text = "ksct"
        '
        'NumericUpDown_SC3
        '
        Me.NumericUpDown_SC3.Location = New Global.System.Drawing.Point(43, 115)
        Me.NumericUpDown_SC3.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDown_SC3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown_SC3.Name = "NumericUpDown_SC3"
        Me.NumericUpDown_SC3.Size = New Global.System.Drawing.Size(36, 19)
        Me.NumericUpDown_SC3.TabIndex = 203
        Me.NumericUpDown_SC3.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'NumericUpDown_SC2
        '
        Me.NumericUpDown_SC2.Location = New Global.System.Drawing.Point(44, 78)
        Me.NumericUpDown_SC2.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDown_SC2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown_SC2.Name = "NumericUpDown_SC2"
        Me.NumericUpDown_SC2.Size = New Global.System.Drawing.Size(36, 19)
        Me.NumericUpDown_SC2.TabIndex = 202
        Me.NumericUpDown_SC2.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'NumericUpDown_SC1
        '
        Me.NumericUpDown_SC1.Location = New Global.System.Drawing.Point(43, 41)
        Me.NumericUpDown_SC1.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDown_SC1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown_SC1.Name = "NumericUpDown_SC1"
        Me.NumericUpDown_SC1.Size = New Global.System.Drawing.Size(36, 19)
        Me.NumericUpDown_SC1.TabIndex = 201
        Me.NumericUpDown_SC1.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = Global.System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.ListBox_L7)
        Me.Panel1.Controls.Add(Me.ListBox_L6)
        Me.Panel1.Controls.Add(Me.Label_L7)
        Me.Panel1.Controls.Add(Me.Label_L6)
        Me.Panel1.Controls.Add(Me.Label81)
        Me.Panel1.Controls.Add(Me.Label84)
        Me.Panel1.Controls.Add(Me.Label49)
        Me.Panel1.Controls.Add(Me.Label83)
        Me.Panel1.Controls.Add(Me.Label39)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.Label34)
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.Label82)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.ListBox_L3)
        Me.Panel1.Controls.Add(Me.TextBox_L2)
        Me.Panel1.Controls.Add(Me.TextBox_L5)
        Me.Panel1.Controls.Add(Me.ListBox_L4)
        Me.Panel1.Controls.Add(Me.ListBox_L1)
        Me.Panel1.Controls.Add(Me.Label80)
        Me.Panel1.Location = New Global.System.Drawing.Point(136, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New Global.System.Drawing.Size(161, 301)
        Me.Panel1.TabIndex = 181
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New Global.System.Drawing.Point(16, 194)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New Global.System.Drawing.Size(45, 15)
        Me.Label26.TabIndex = 272
        Me.Label26.Text = "surface"
        '
        'ListBox_L7
        '
        Me.ListBox_L7.DrawMode = Global.System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox_L7.FormattingEnabled = True
        Me.ListBox_L7.ItemHeight = 12
        Me.ListBox_L7.Items.AddRange(New Object() {"-2", "-3", "-4", "-5", "-6"})
        Me.ListBox_L7.Location = New Global.System.Drawing.Point(114, 267)
        Me.ListBox_L7.Name = "ListBox_L7"
        Me.ListBox_L7.Size = New Global.System.Drawing.Size(42, 28)
        Me.ListBox_L7.TabIndex = 271
        '
        'ListBox_L6
        '
        Me.ListBox_L6.DrawMode = Global.System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox_L6.FormattingEnabled = True
        Me.ListBox_L6.ItemHeight = 12
        Me.ListBox_L6.Items.AddRange(New Object() {"10", "20", "30", "40", "50", "60", "70", "80", "90", "100", "200", "300", "400", "500"})
        Me.ListBox_L6.Location = New Global.System.Drawing.Point(34, 267)
        Me.ListBox_L6.Name = "ListBox_L6"
        Me.ListBox_L6.Size = New Global.System.Drawing.Size(44, 28)
        Me.ListBox_L6.TabIndex = 270
        '
        'Label_L7
        '
        Me.Label_L7.AutoSize = True
        Me.Label_L7.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_L7.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label_L7.Location = New Global.System.Drawing.Point(85, 272)
        Me.Label_L7.Name = "Label_L7"
        Me.Label_L7.Size = New Global.System.Drawing.Size(41, 15)
        Me.Label_L7.TabIndex = 268
        Me.Label_L7.Text = "nd2     "
        '
        'Label_L6
        '
        Me.Label_L6.AutoSize = True
        Me.Label_L6.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_L6.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label_L6.Location = New Global.System.Drawing.Point(5, 272)
        Me.Label_L6.Name = "Label_L6"
        Me.Label_L6.Size = New Global.System.Drawing.Size(41, 15)
        Me.Label_L6.TabIndex = 267
        Me.Label_L6.Text = "nd1     "
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label81.Location = New Global.System.Drawing.Point(75, 103)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New Global.System.Drawing.Size(19, 15)
        Me.Label81.TabIndex = 202
        Me.Label81.Text = "tw"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label84.Location = New Global.System.Drawing.Point(5, 245)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New Global.System.Drawing.Size(24, 15)
        Me.Label84.TabIndex = 205
        Me.Label84.Text = "dnt"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New Global.System.Drawing.Point(2, 6)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New Global.System.Drawing.Size(85, 15)
        Me.Label49.TabIndex = 262
        Me.Label49.Text = "Excitation type"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label83.Location = New Global.System.Drawing.Point(34, 209)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New Global.System.Drawing.Size(25, 15)
        Me.Label83.TabIndex = 204
        Me.Label83.Text = "kdr"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New Global.System.Drawing.Point(2, 181)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New Global.System.Drawing.Size(60, 15)
        Me.Label39.TabIndex = 266
        Me.Label39.Text = "Excitation"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New Global.System.Drawing.Point(2, 226)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New Global.System.Drawing.Size(116, 15)
        Me.Label31.TabIndex = 259
        Me.Label31.Text = "Propagation distance"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New Global.System.Drawing.Point(2, 103)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New Global.System.Drawing.Size(78, 15)
        Me.Label34.TabIndex = 257
        Me.Label34.Text = "Peak position"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New Global.System.Drawing.Point(2, 121)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New Global.System.Drawing.Size(80, 15)
        Me.Label28.TabIndex = 255
        Me.Label28.Text = "Emission type"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label82.Location = New Global.System.Drawing.Point(79, 122)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New Global.System.Drawing.Size(30, 15)
        Me.Label82.TabIndex = 203
        Me.Label82.Text = "kdip"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New Global.System.Drawing.Point(134, 103)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New Global.System.Drawing.Size(24, 15)
        Me.Label8.TabIndex = 197
        Me.Label8.Text = "μm"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New Global.System.Drawing.Point(83, 245)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New Global.System.Drawing.Size(24, 15)
        Me.Label7.TabIndex = 196
        Me.Label7.Text = "μm"
        '
        'ListBox_L3
        '
        Me.ListBox_L3.DrawMode = Global.System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox_L3.FormattingEnabled = True
        Me.ListBox_L3.HorizontalScrollbar = True
        Me.ListBox_L3.ItemHeight = 12
        Me.ListBox_L3.Items.AddRange(New Object() {"=0 : Single direction", "=1 : Dual direction E-excited", "=2 : Dual direction H-excited"})
        Me.ListBox_L3.Location = New Global.System.Drawing.Point(2, 139)
        Me.ListBox_L3.Name = "ListBox_L3"
        Me.ListBox_L3.Size = New Global.System.Drawing.Size(156, 40)
        Me.ListBox_L3.TabIndex = 195
        '
        'TextBox_L2
        '
        Me.TextBox_L2.Location = New Global.System.Drawing.Point(95, 102)
        Me.TextBox_L2.Name = "TextBox_L2"
        Me.TextBox_L2.RightToLeft = Global.System.Windows.Forms.RightToLeft.No
        Me.TextBox_L2.Size = New Global.System.Drawing.Size(40, 19)
        Me.TextBox_L2.TabIndex = 194
        Me.TextBox_L2.Text = "1.00"
        '
        'TextBox_L5
        '
        Me.TextBox_L5.Location = New Global.System.Drawing.Point(32, 244)
        Me.TextBox_L5.Name = "TextBox_L5"
        Me.TextBox_L5.RightToLeft = Global.System.Windows.Forms.RightToLeft.No
        Me.TextBox_L5.Size = New Global.System.Drawing.Size(50, 19)
        Me.TextBox_L5.TabIndex = 191
        Me.TextBox_L5.Text = "4.00"
        '
        'ListBox_L4
        '
        Me.ListBox_L4.DrawMode = Global.System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox_L4.FormattingEnabled = True
        Me.ListBox_L4.ItemHeight = 12
        Me.ListBox_L4.Items.AddRange(New Object() {"=0 : On xy-plane", "=1 : On yz-plane", "=2 : On xz-plane"})
        Me.ListBox_L4.Location = New Global.System.Drawing.Point(62, 184)
        Me.ListBox_L4.Name = "ListBox_L4"
        Me.ListBox_L4.Size = New Global.System.Drawing.Size(95, 40)
        Me.ListBox_L4.TabIndex = 187
        '
        'ListBox_L1
        '
        Me.ListBox_L1.DrawMode = Global.System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox_L1.FormattingEnabled = True
        Me.ListBox_L1.HorizontalScrollbar = True
        Me.ListBox_L1.ItemHeight = 12
        Me.ListBox_L1.Items.AddRange(New Object() {"= 0 : CW", "= 1 : Gausian-pulse", "= 2 : sin^2-pulse", "= 3 : sin^3-pulse", "= 4 : 3-differential G-pulse", "= 5 : sin-modulated G-pulse"})
        Me.ListBox_L1.Location = New Global.System.Drawing.Point(2, 24)
        Me.ListBox_L1.Name = "ListBox_L1"
        Me.ListBox_L1.Size = New Global.System.Drawing.Size(156, 76)
        Me.ListBox_L1.TabIndex = 2
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label80.Location = New Global.System.Drawing.Point(89, 7)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New Global.System.Drawing.Size(29, 15)
        Me.Label80.TabIndex = 201
        Me.Label80.Text = "kpls"
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = Global.System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.ListBox_G9)
        Me.Panel7.Controls.Add(Me.Label55)
        Me.Panel7.Controls.Add(Me.ListBox_G7)
        Me.Panel7.Controls.Add(Me.Label33)
        Me.Panel7.Controls.Add(Me.Label37)
        Me.Panel7.Controls.Add(Me.Label73)
        Me.Panel7.Controls.Add(Me.Label53)
        Me.Panel7.Controls.Add(Me.TextBox_G6)
        Me.Panel7.Controls.Add(Me.Label23)
        Me.Panel7.Controls.Add(Me.NumericUpDown_G2)
        Me.Panel7.Controls.Add(Me.NumericUpDown_G8)
        Me.Panel7.Controls.Add(Me.Label52)
        Me.Panel7.Controls.Add(Me.Label51)
        Me.Panel7.Controls.Add(Me.Label21)
        Me.Panel7.Controls.Add(Me.Label68)
        Me.Panel7.Controls.Add(Me.ListBox_G1)
        Me.Panel7.Controls.Add(Me.Label50)
        Me.Panel7.Controls.Add(Me.Label48)
        Me.Panel7.Controls.Add(Me.Label22)
        Me.Panel7.Controls.Add(Me.Label18)
        Me.Panel7.Controls.Add(Me.Label30)
        Me.Panel7.Controls.Add(Me.Label6)
        Me.Panel7.Controls.Add(Me.Label5)
        Me.Panel7.Controls.Add(Me.Label24)
        Me.Panel7.Controls.Add(Me.Label20)
        Me.Panel7.Controls.Add(Me.Label19)
        Me.Panel7.Controls.Add(Me.Label25)
        Me.Panel7.Controls.Add(Me.Label74)
        Me.Panel7.Controls.Add(Me.Label71)
        Me.Panel7.Controls.Add(Me.Label70)
        Me.Panel7.Controls.Add(Me.Label69)
        Me.Panel7.Controls.Add(Me.ListBox_G5)
        Me.Panel7.Controls.Add(Me.ListBox_G4)
        Me.Panel7.Controls.Add(Me.NumericUpDown_G3)
        Me.Panel7.Location = New Global.System.Drawing.Point(2, 8)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New Global.System.Drawing.Size(132, 301)
        Me.Panel7.TabIndex = 180
        '
        'ListBox_G9
        '
        Me.ListBox_G9.DrawMode = Global.System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox_G9.FormattingEnabled = True
        Me.ListBox_G9.ItemHeight = 12
        Me.ListBox_G9.Items.AddRange(New Object() {"=0 : Poynting", "=1 : E+M", "=2 : Electric", "=3 : Magnetic"})
        Me.ListBox_G9.Location = New Global.System.Drawing.Point(56, 246)
        Me.ListBox_G9.Name = "ListBox_G9"
        Me.ListBox_G9.Size = New Global.System.Drawing.Size(73, 52)
        Me.ListBox_G9.TabIndex = 331
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label55.Location = New Global.System.Drawing.Point(35, 269)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New Global.System.Drawing.Size(21, 15)
        Me.Label55.TabIndex = 332
        Me.Label55.Text = "ity"
        '
        'ListBox_G7
        '
        Me.ListBox_G7.DrawMode = Global.System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox_G7.FormattingEnabled = True
        Me.ListBox_G7.ItemHeight = 12
        Me.ListBox_G7.Items.AddRange(New Object() {"=0 : Hidden", "=1 : Exposed"})
        Me.ListBox_G7.Location = New Global.System.Drawing.Point(51, 190)
        Me.ListBox_G7.Name = "ListBox_G7"
        Me.ListBox_G7.Size = New Global.System.Drawing.Size(77, 28)
        Me.ListBox_G7.TabIndex = 193
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label33.Location = New Global.System.Drawing.Point(56, 220)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New Global.System.Drawing.Size(24, 15)
        Me.Label33.TabIndex = 255
        Me.Label33.Text = "kot"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New Global.System.Drawing.Point(2, 216)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New Global.System.Drawing.Size(52, 15)
        Me.Label37.TabIndex = 322
        Me.Label37.Text = "Digits of"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label73.Location = New Global.System.Drawing.Point(50, 150)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New Global.System.Drawing.Size(24, 15)
        Me.Label73.TabIndex = 205
        Me.Label73.Text = "crn"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New Global.System.Drawing.Point(6, 268)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New Global.System.Drawing.Size(29, 15)
        Me.Label53.TabIndex = 330
        Me.Label53.Text = "type"
        '
        'TextBox_G6
        '
        Me.TextBox_G6.Location = New Global.System.Drawing.Point(75, 149)
        Me.TextBox_G6.Name = "TextBox_G6"
        Me.TextBox_G6.RightToLeft = Global.System.Windows.Forms.RightToLeft.No
        Me.TextBox_G6.Size = New Global.System.Drawing.Size(38, 19)
        Me.TextBox_G6.TabIndex = 191
        Me.TextBox_G6.Text = "0.99"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New Global.System.Drawing.Point(112, 150)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New Global.System.Drawing.Size(20, 15)
        Me.Label23.TabIndex = 329
        Me.Label23.Text = "<1"
        '
        'NumericUpDown_G2
        '
        Me.NumericUpDown_G2.Location = New Global.System.Drawing.Point(93, 43)
        Me.NumericUpDown_G2.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDown_G2.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown_G2.Name = "NumericUpDown_G2"
        Me.NumericUpDown_G2.Size = New Global.System.Drawing.Size(36, 19)
        Me.NumericUpDown_G2.TabIndex = 184
        Me.NumericUpDown_G2.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'NumericUpDown_G8
        '
        Me.NumericUpDown_G8.Location = New Global.System.Drawing.Point(80, 220)
        Me.NumericUpDown_G8.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown_G8.Name = "NumericUpDown_G8"
        Me.NumericUpDown_G8.Size = New Global.System.Drawing.Size(32, 19)
        Me.NumericUpDown_G8.TabIndex = 256
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New Global.System.Drawing.Point(7, 231)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New Global.System.Drawing.Size(62, 15)
        Me.Label52.TabIndex = 328
        Me.Label52.Text = "graph data"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New Global.System.Drawing.Point(2, 254)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New Global.System.Drawing.Size(54, 15)
        Me.Label51.TabIndex = 327
        Me.Label51.Text = "Intensity"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New Global.System.Drawing.Point(3, 68)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New Global.System.Drawing.Size(75, 15)
        Me.Label21.TabIndex = 248
        Me.Label21.Text = "PML number"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label68.Location = New Global.System.Drawing.Point(48, 10)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New Global.System.Drawing.Size(29, 15)
        Me.Label68.TabIndex = 200
        Me.Label68.Text = "kstp"
        '
        'ListBox_G1
        '
        Me.ListBox_G1.DrawMode = Global.System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox_G1.FormattingEnabled = True
        Me.ListBox_G1.ItemHeight = 12
        Me.ListBox_G1.Items.AddRange(New Object() {"=0 : Off", "=1 : On"})
        Me.ListBox_G1.Location = New Global.System.Drawing.Point(78, 8)
        Me.ListBox_G1.Name = "ListBox_G1"
        Me.ListBox_G1.Size = New Global.System.Drawing.Size(50, 28)
        Me.ListBox_G1.TabIndex = 2
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New Global.System.Drawing.Point(7, 23)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New Global.System.Drawing.Size(73, 15)
        Me.Label50.TabIndex = 326
        Me.Label50.Text = "termination "
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New Global.System.Drawing.Point(18, 157)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New Global.System.Drawing.Size(36, 15)
        Me.Label48.TabIndex = 325
        Me.Label48.Text = "index"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New Global.System.Drawing.Point(3, 85)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New Global.System.Drawing.Size(83, 15)
        Me.Label22.TabIndex = 249
        Me.Label22.Text = "Boundary type"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New Global.System.Drawing.Point(23, 51)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New Global.System.Drawing.Size(40, 15)
        Me.Label18.TabIndex = 323
        Me.Label18.Text = "period"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New Global.System.Drawing.Point(110, 222)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New Global.System.Drawing.Size(20, 15)
        Me.Label30.TabIndex = 257
        Me.Label30.Text = "+5"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Location = New Global.System.Drawing.Point(72, 98)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New Global.System.Drawing.Size(41, 15)
        Me.Label6.TabIndex = 254
        Me.Label6.Text = "clp (R)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New Global.System.Drawing.Point(52, 98)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New Global.System.Drawing.Size(70, 15)
        Me.Label5.TabIndex = 253
        Me.Label5.Text = "x                 y"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New Global.System.Drawing.Point(2, 143)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New Global.System.Drawing.Size(51, 15)
        Me.Label24.TabIndex = 251
        Me.Label24.Text = "Courant"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New Global.System.Drawing.Point(2, 39)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New Global.System.Drawing.Size(49, 15)
        Me.Label20.TabIndex = 247
        Me.Label20.Text = "Graphic"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New Global.System.Drawing.Point(2, 10)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New Global.System.Drawing.Size(32, 15)
        Me.Label19.TabIndex = 234
        Me.Label19.Text = "Auto"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New Global.System.Drawing.Point(2, 172)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New Global.System.Drawing.Size(120, 15)
        Me.Label25.TabIndex = 252
        Me.Label25.Text = "Boundary appearence"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label74.Location = New Global.System.Drawing.Point(26, 196)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New Global.System.Drawing.Size(22, 15)
        Me.Label74.TabIndex = 206
        Me.Label74.Text = "kfl"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label71.Location = New Global.System.Drawing.Point(15, 98)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New Global.System.Drawing.Size(40, 15)
        Me.Label71.TabIndex = 203
        Me.Label71.Text = "clp (L)"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label70.Location = New Global.System.Drawing.Point(76, 68)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New Global.System.Drawing.Size(17, 15)
        Me.Label70.TabIndex = 202
        Me.Label70.Text = "lp"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = Global.System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label69.Location = New Global.System.Drawing.Point(62, 44)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New Global.System.Drawing.Size(32, 15)
        Me.Label69.TabIndex = 201
        Me.Label69.Text = "kskp"
        '
        'ListBox_G5
        '
        Me.ListBox_G5.DrawMode = Global.System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox_G5.FormattingEnabled = True
        Me.ListBox_G5.ItemHeight = 12
        Me.ListBox_G5.Items.AddRange(New Object() {"=0 : PML", "=1 : PBC"})
        Me.ListBox_G5.Location = New Global.System.Drawing.Point(71, 115)
        Me.ListBox_G5.Name = "ListBox_G5"
        Me.ListBox_G5.Size = New Global.System.Drawing.Size(50, 28)
        Me.ListBox_G5.TabIndex = 189
        '
        'ListBox_G4
        '
        Me.ListBox_G4.DrawMode = Global.System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox_G4.FormattingEnabled = True
        Me.ListBox_G4.ItemHeight = 12
        Me.ListBox_G4.Items.AddRange(New Object() {"=0 : PML", "=1 : PBC"})
        Me.ListBox_G4.Location = New Global.System.Drawing.Point(14, 115)
        Me.ListBox_G4.Name = "ListBox_G4"
        Me.ListBox_G4.Size = New Global.System.Drawing.Size(50, 28)
        Me.ListBox_G4.TabIndex = 187
        '
        'NumericUpDown_G3
        '
        Me.NumericUpDown_G3.Location = New Global.System.Drawing.Point(93, 67)
        Me.NumericUpDown_G3.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericUpDown_G3.Name = "NumericUpDown_G3"
        Me.NumericUpDown_G3.Size = New Global.System.Drawing.Size(36, 19)
        Me.NumericUpDown_G3.TabIndex = 185
        Me.NumericUpDown_G3.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = Global.System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.RadioButton_yz)
        Me.Panel13.Controls.Add(Me.RadioButton_xz)
        Me.Panel13.Location = New Global.System.Drawing.Point(101, 38)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New Global.System.Drawing.Size(86, 32)
        Me.Panel13.TabIndex = 1406
        '
        'RadioButton_yz
        '
        Me.RadioButton_yz.AutoSize = True
        Me.RadioButton_yz.Font = New Global.System.Drawing.Font("Times New Roman", 11.25!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton_yz.Location = New Global.System.Drawing.Point(40, 5)
        Me.RadioButton_yz.Name = "RadioButton_yz"
        Me.RadioButton_yz.Size = New Global.System.Drawing.Size(39, 21)
        Me.RadioButton_yz.TabIndex = 2
        Me.RadioButton_yz.Text = "yz"
        Me.RadioButton_yz.UseVisualStyleBackColor = True
        '
        'RadioButton_xz
        '
        Me.RadioButton_xz.AutoSize = True
        Me.RadioButton_xz.Checked = True
        Me.RadioButton_xz.Font = New Global.System.Drawing.Font("Times New Roman", 11.25!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton_xz.Location = New Global.System.Drawing.Point(3, 5)
        Me.RadioButton_xz.Name = "RadioButton_xz"
        Me.RadioButton_xz.Size = New Global.System.Drawing.Size(40, 21)
        Me.RadioButton_xz.TabIndex = 1
        Me.RadioButton_xz.TabStop = True
        Me.RadioButton_xz.Text = "xz"
        Me.RadioButton_xz.UseVisualStyleBackColor = True
        '
        'Transfer
        '
        Me.Transfer.BackColor = Global.System.Drawing.SystemColors.Control
        Me.Transfer.Font = New Global.System.Drawing.Font("Times New Roman", 11.25!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Transfer.Location = New Global.System.Drawing.Point(223, 5)
        Me.Transfer.Name = "Transfer"
        Me.Transfer.Size = New Global.System.Drawing.Size(71, 30)
        Me.Transfer.TabIndex = 1407
        Me.Transfer.Text = "Transfer"
        Me.Transfer.UseVisualStyleBackColor = False
        '
        'Serial
        '
        Me.Serial.BackColor = Global.System.Drawing.SystemColors.Control
        Me.Serial.Font = New Global.System.Drawing.Font("Times New Roman", 11.25!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Serial.Location = New Global.System.Drawing.Point(223, 38)
        Me.Serial.Name = "Serial"
        Me.Serial.Size = New Global.System.Drawing.Size(80, 30)
        Me.Serial.TabIndex = 1410
        Me.Serial.Text = "Sequence"
        Me.Serial.UseVisualStyleBackColor = False
        '
        'Save
        '
        Me.Save.BackColor = Global.System.Drawing.SystemColors.Control
        Me.Save.Font = New Global.System.Drawing.Font("Times New Roman", 11.25!, Global.System.Drawing.FontStyle.Bold, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Save.Location = New Global.System.Drawing.Point(151, 5)
        Me.Save.Name = "Save"
        Me.Save.Size = New Global.System.Drawing.Size(68, 30)
        Me.Save.TabIndex = 1396
        Me.Save.Text = "Save"
        Me.Save.UseVisualStyleBackColor = False
        '
        'ListBox2
        '
        Me.ListBox2.DrawMode = Global.System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox2.Font = New Global.System.Drawing.Font("Times New Roman", 9.0!, Global.System.Drawing.FontStyle.Regular, Global.System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 15
        Me.ListBox2.Items.AddRange(New Object() {"wsf.dat", "wsf.out", "wsf1.out", "i_xy_t.out", "i_xz_t.out", "i_yz_t.out", "i_xy.out", "i_xz.out", "i_yz.out", "i_z045.out", "i_z135.out", "a_xy.out", "a_xz.out", "a_yz.out", "a_z045.out", "a_z135.out", "i_far.out", "360far.out", "mnt.out", "flow_t.out", "flow_f.out"})
        Me.ListBox2.Location = New Global.System.Drawing.Point(9, 38)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New Global.System.Drawing.Size(88, 34)
        Me.ListBox2.TabIndex = 1413
        '
        'Form2
        '
        Me.AutoScaleDimensions = New Global.System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = Global.System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New Global.System.Drawing.Size(304, 778)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.Save)
        Me.Controls.Add(Me.Serial)
        Me.Controls.Add(Me.Transfer)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Button_Return)
        Me.Controls.Add(Me.Run)
        Me.FormBorderStyle = Global.System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Form2"
        Me.Text = "Wsf_ems / Source setting"
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.NumericUpDown_Ic, Global.System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_Ib, Global.System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_B1, Global.System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.NumericUpDown_SP1, Global.System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.NumericUpDown_F1, Global.System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.NumericUpDown_SC3, Global.System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_SC2, Global.System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_SC1, Global.System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.NumericUpDown_G2, Global.System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_G8, Global.System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_G3, Global.System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
