Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Up_B = New System.Windows.Forms.Button()
        Me.Down_B = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Add_B1 = New System.Windows.Forms.Button()
        Me.Rm_B = New System.Windows.Forms.Button()
        Me.Button_exit = New System.Windows.Forms.Button()
        Me.Open = New System.Windows.Forms.Button()
        Me.Button_draw = New System.Windows.Forms.Button()
        Me.Panel_M1 = New System.Windows.Forms.Panel()
        Me.ListBox_M1 = New System.Windows.Forms.ListBox()
        Me.ListBox_M2 = New System.Windows.Forms.ListBox()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.TextBox_M5 = New System.Windows.Forms.TextBox()
        Me.TextBox_M4 = New System.Windows.Forms.TextBox()
        Me.ListBox_M3 = New System.Windows.Forms.ListBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox_M3 = New System.Windows.Forms.TextBox()
        Me.RadioButton_M3 = New System.Windows.Forms.RadioButton()
        Me.Button_M2 = New System.Windows.Forms.Button()
        Me.RadioButton_M2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_M1 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox_B1 = New System.Windows.Forms.TextBox()
        Me.Add_M1 = New System.Windows.Forms.Button()
        Me.Rm_M = New System.Windows.Forms.Button()
        Me.Down_M = New System.Windows.Forms.Button()
        Me.Up_M = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.HScrolledListBox_M = New HScrolledListBox.HScrolledListBox()
        Me.Panel_Md = New System.Windows.Forms.Panel()
        Me.HScrolledListBox_Md = New HScrolledListBox.HScrolledListBox()
        Me.Add_M2 = New System.Windows.Forms.Button()
        Me.Cancel_M = New System.Windows.Forms.Button()
        Me.Add_M0 = New System.Windows.Forms.Button()
        Me.Edit_M = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.HScrolledListBox_B = New HScrolledListBox.HScrolledListBox()
        Me.Panel_B1 = New System.Windows.Forms.Panel()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.ListBox_B1 = New System.Windows.Forms.ListBox()
        Me.NumericUpDown_B = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label_B3 = New System.Windows.Forms.Label()
        Me.Label_B4 = New System.Windows.Forms.Label()
        Me.Label_B1 = New System.Windows.Forms.Label()
        Me.Label_B2 = New System.Windows.Forms.Label()
        Me.NumericUpDown_Bp = New System.Windows.Forms.NumericUpDown()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.TextBox_B = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Panel_Bd = New System.Windows.Forms.Panel()
        Me.HScrolledListBox_Bd = New HScrolledListBox.HScrolledListBox()
        Me.Add_B2 = New System.Windows.Forms.Button()
        Me.Cancel_B = New System.Windows.Forms.Button()
        Me.Add_B0 = New System.Windows.Forms.Button()
        Me.Edit_B = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.HScrolledListBox_F = New HScrolledListBox.HScrolledListBox()
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar()
        Me.Panel_F1 = New System.Windows.Forms.Panel()
        Me.CheckBox_F = New System.Windows.Forms.CheckBox()
        Me.TextBox_F = New System.Windows.Forms.TextBox()
        Me.NumericUpDown_F = New System.Windows.Forms.NumericUpDown()
        Me.ListBox_F2 = New System.Windows.Forms.ListBox()
        Me.Label_F = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Button_F2 = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ListBox_F4 = New System.Windows.Forms.ListBox()
        Me.ListBox_F1 = New System.Windows.Forms.ListBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label_F5a = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label_F9 = New System.Windows.Forms.Label()
        Me.Label_F8 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label_F5 = New System.Windows.Forms.Label()
        Me.Label_F4 = New System.Windows.Forms.Label()
        Me.Label_F3 = New System.Windows.Forms.Label()
        Me.Label_F2 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox_F9 = New System.Windows.Forms.TextBox()
        Me.TextBox_F8 = New System.Windows.Forms.TextBox()
        Me.TextBox_F7 = New System.Windows.Forms.TextBox()
        Me.TextBox_F6 = New System.Windows.Forms.TextBox()
        Me.TextBox_F5 = New System.Windows.Forms.TextBox()
        Me.TextBox_F4 = New System.Windows.Forms.TextBox()
        Me.TextBox_F3 = New System.Windows.Forms.TextBox()
        Me.TextBox_F2 = New System.Windows.Forms.TextBox()
        Me.TextBox_F1 = New System.Windows.Forms.TextBox()
        Me.Panel_Fd = New System.Windows.Forms.Panel()
        Me.HScrolledListBox_Fd = New HScrolledListBox.HScrolledListBox()
        Me.Add_F2 = New System.Windows.Forms.Button()
        Me.Cancel_F = New System.Windows.Forms.Button()
        Me.Add_F1 = New System.Windows.Forms.Button()
        Me.Up_F = New System.Windows.Forms.Button()
        Me.Down_F = New System.Windows.Forms.Button()
        Me.Rm_F = New System.Windows.Forms.Button()
        Me.Add_F0 = New System.Windows.Forms.Button()
        Me.Edit_F = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel_L1 = New System.Windows.Forms.Panel()
        Me.CheckBox_L = New System.Windows.Forms.CheckBox()
        Me.ListBox_L2 = New System.Windows.Forms.ListBox()
        Me.Label_L = New System.Windows.Forms.Label()
        Me.ListBox_L1 = New System.Windows.Forms.ListBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label_L8 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox_L8 = New System.Windows.Forms.TextBox()
        Me.TextBox_L7 = New System.Windows.Forms.TextBox()
        Me.TextBox_L6 = New System.Windows.Forms.TextBox()
        Me.TextBox_L5 = New System.Windows.Forms.TextBox()
        Me.TextBox_L4 = New System.Windows.Forms.TextBox()
        Me.TextBox_L3 = New System.Windows.Forms.TextBox()
        Me.TextBox_L2 = New System.Windows.Forms.TextBox()
        Me.TextBox_L1 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Button_L2 = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.ListBox_L4 = New System.Windows.Forms.ListBox()
        Me.HScrolledListBox_L = New HScrolledListBox.HScrolledListBox()
        Me.Panel_Ld = New System.Windows.Forms.Panel()
        Me.HScrolledListBox_Ld = New HScrolledListBox.HScrolledListBox()
        Me.Add_L1 = New System.Windows.Forms.Button()
        Me.Add_L2 = New System.Windows.Forms.Button()
        Me.Cancel_L = New System.Windows.Forms.Button()
        Me.Up_L = New System.Windows.Forms.Button()
        Me.Down_L = New System.Windows.Forms.Button()
        Me.Rm_L = New System.Windows.Forms.Button()
        Me.Add_L0 = New System.Windows.Forms.Button()
        Me.Edit_L = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.NumericUpDown_xy = New System.Windows.Forms.NumericUpDown()
        Me.RadioButton_yz = New System.Windows.Forms.RadioButton()
        Me.RadioButton_xz = New System.Windows.Forms.RadioButton()
        Me.RadioButton_xy = New System.Windows.Forms.RadioButton()
        Me.Button_next = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Save = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label_a3a = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label_a3 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.TextBox_A4 = New System.Windows.Forms.TextBox()
        Me.TextBox_A1 = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.TextBox_A3 = New System.Windows.Forms.TextBox()
        Me.TextBox_A2 = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.TextBox_S4 = New System.Windows.Forms.TextBox()
        Me.TextBox_S1 = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.TextBox_S3 = New System.Windows.Forms.TextBox()
        Me.TextBox_S2 = New System.Windows.Forms.TextBox()
        Me.Transfer = New System.Windows.Forms.Button()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.RadioButton_J = New System.Windows.Forms.RadioButton()
        Me.RadioButton_E = New System.Windows.Forms.RadioButton()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ListBox_Bd = New System.Windows.Forms.ListBox()
        Me.ListBox_Fd = New System.Windows.Forms.ListBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Clear = New System.Windows.Forms.Button()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Command13 = New System.Windows.Forms.Button()
        Me.TextBox_trns = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Undo = New System.Windows.Forms.Button()
        Me.Panel_M1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel_Md.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel_B1.SuspendLayout()
        CType(Me.NumericUpDown_B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_Bp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Bd.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel_F1.SuspendLayout()
        CType(Me.NumericUpDown_F, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        Me.Panel_Fd.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel_L1.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel_Ld.SuspendLayout()
        Me.Panel13.SuspendLayout()
        CType(Me.NumericUpDown_xy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel14.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.SuspendLayout()
        '
        'Up_B
        '
        Me.Up_B.Font = New System.Drawing.Font("Wingdings 3", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Up_B.Location = New System.Drawing.Point(149, 59)
        Me.Up_B.Name = "Up_B"
        Me.Up_B.Size = New System.Drawing.Size(26, 24)
        Me.Up_B.TabIndex = 7
        Me.Up_B.Text = "p"
        Me.Up_B.UseVisualStyleBackColor = True
        '
        'Down_B
        '
        Me.Down_B.Font = New System.Drawing.Font("Wingdings 3", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Down_B.Location = New System.Drawing.Point(149, 83)
        Me.Down_B.Name = "Down_B"
        Me.Down_B.Size = New System.Drawing.Size(25, 24)
        Me.Down_B.TabIndex = 8
        Me.Down_B.Text = "q"
        Me.Down_B.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.IndianRed
        Me.Label1.Location = New System.Drawing.Point(255, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 15)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Material setting (km)"
        '
        'Add_B1
        '
        Me.Add_B1.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Add_B1.ForeColor = System.Drawing.Color.Red
        Me.Add_B1.Location = New System.Drawing.Point(149, 85)
        Me.Add_B1.Name = "Add_B1"
        Me.Add_B1.Size = New System.Drawing.Size(26, 24)
        Me.Add_B1.TabIndex = 10
        Me.Add_B1.Text = ";"
        Me.Add_B1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Add_B1.UseVisualStyleBackColor = True
        '
        'Rm_B
        '
        Me.Rm_B.Font = New System.Drawing.Font("Webdings", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Rm_B.Location = New System.Drawing.Point(149, 107)
        Me.Rm_B.Name = "Rm_B"
        Me.Rm_B.Size = New System.Drawing.Size(25, 26)
        Me.Rm_B.TabIndex = 12
        Me.Rm_B.Text = "r"
        Me.Rm_B.UseVisualStyleBackColor = True
        '
        'Button_exit
        '
        Me.Button_exit.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_exit.Location = New System.Drawing.Point(106, 2)
        Me.Button_exit.Name = "Button_exit"
        Me.Button_exit.Size = New System.Drawing.Size(52, 30)
        Me.Button_exit.TabIndex = 14
        Me.Button_exit.Text = "Exit"
        Me.Button_exit.UseVisualStyleBackColor = True
        '
        'Open
        '
        Me.Open.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Open.Location = New System.Drawing.Point(262, 2)
        Me.Open.Name = "Open"
        Me.Open.Size = New System.Drawing.Size(54, 30)
        Me.Open.TabIndex = 161
        Me.Open.Text = "Open"
        Me.Open.UseVisualStyleBackColor = True
        '
        'Button_draw
        '
        Me.Button_draw.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_draw.Location = New System.Drawing.Point(5, 2)
        Me.Button_draw.Name = "Button_draw"
        Me.Button_draw.Size = New System.Drawing.Size(56, 30)
        Me.Button_draw.TabIndex = 162
        Me.Button_draw.Text = "Draw"
        Me.Button_draw.UseVisualStyleBackColor = True
        '
        'Panel_M1
        '
        Me.Panel_M1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_M1.Controls.Add(Me.ListBox_M1)
        Me.Panel_M1.Controls.Add(Me.ListBox_M2)
        Me.Panel_M1.Controls.Add(Me.Label107)
        Me.Panel_M1.Controls.Add(Me.Label106)
        Me.Panel_M1.Controls.Add(Me.Label105)
        Me.Panel_M1.Controls.Add(Me.Label104)
        Me.Panel_M1.Controls.Add(Me.Label103)
        Me.Panel_M1.Controls.Add(Me.TextBox_M5)
        Me.Panel_M1.Controls.Add(Me.TextBox_M4)
        Me.Panel_M1.Controls.Add(Me.ListBox_M3)
        Me.Panel_M1.Controls.Add(Me.CheckBox1)
        Me.Panel_M1.Controls.Add(Me.Label4)
        Me.Panel_M1.Controls.Add(Me.Label57)
        Me.Panel_M1.Controls.Add(Me.Label3)
        Me.Panel_M1.Controls.Add(Me.TextBox_M3)
        Me.Panel_M1.Controls.Add(Me.RadioButton_M3)
        Me.Panel_M1.Controls.Add(Me.Button_M2)
        Me.Panel_M1.Controls.Add(Me.RadioButton_M2)
        Me.Panel_M1.Controls.Add(Me.RadioButton_M1)
        Me.Panel_M1.Location = New System.Drawing.Point(-1, 6)
        Me.Panel_M1.Name = "Panel_M1"
        Me.Panel_M1.Size = New System.Drawing.Size(150, 169)
        Me.Panel_M1.TabIndex = 164
        Me.Panel_M1.Tag = ""
        '
        'ListBox_M1
        '
        Me.ListBox_M1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox_M1.FormattingEnabled = True
        Me.ListBox_M1.ItemHeight = 12
        Me.ListBox_M1.Items.AddRange(New Object() {"SiO2", "-Ag", "-Al", "-Au", "-Be", "-Cr", "-Cu", "-Ni", "-Pd", "-Pt", "-Ti", "-W", "-SiO2"})
        Me.ListBox_M1.Location = New System.Drawing.Point(72, 3)
        Me.ListBox_M1.Name = "ListBox_M1"
        Me.ListBox_M1.Size = New System.Drawing.Size(56, 28)
        Me.ListBox_M1.TabIndex = 2
        '
        'ListBox_M2
        '
        Me.ListBox_M2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox_M2.FormattingEnabled = True
        Me.ListBox_M2.HorizontalScrollbar = True
        Me.ListBox_M2.ItemHeight = 12
        Me.ListBox_M2.Items.AddRange(New Object() {"Si"})
        Me.ListBox_M2.Location = New System.Drawing.Point(71, 34)
        Me.ListBox_M2.Name = "ListBox_M2"
        Me.ListBox_M2.Size = New System.Drawing.Size(75, 40)
        Me.ListBox_M2.TabIndex = 230
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label107.Location = New System.Drawing.Point(34, 16)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(38, 15)
        Me.Label107.TabIndex = 229
        Me.Label107.Text = "Name"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label106.Location = New System.Drawing.Point(72, 117)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(19, 15)
        Me.Label106.TabIndex = 228
        Me.Label106.Text = "ab"
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label105.Location = New System.Drawing.Point(72, 97)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(20, 15)
        Me.Label105.TabIndex = 227
        Me.Label105.Text = "ak"
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label104.Location = New System.Drawing.Point(72, 77)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(20, 15)
        Me.Label104.TabIndex = 226
        Me.Label104.Text = "an"
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label103.Location = New System.Drawing.Point(60, 143)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(20, 15)
        Me.Label103.TabIndex = 225
        Me.Label103.Text = "ko"
        '
        'TextBox_M5
        '
        Me.TextBox_M5.Location = New System.Drawing.Point(94, 116)
        Me.TextBox_M5.Name = "TextBox_M5"
        Me.TextBox_M5.Size = New System.Drawing.Size(52, 19)
        Me.TextBox_M5.TabIndex = 115
        Me.TextBox_M5.Text = "0.0"
        '
        'TextBox_M4
        '
        Me.TextBox_M4.Location = New System.Drawing.Point(94, 96)
        Me.TextBox_M4.Name = "TextBox_M4"
        Me.TextBox_M4.Size = New System.Drawing.Size(52, 19)
        Me.TextBox_M4.TabIndex = 116
        Me.TextBox_M4.Text = "0.0"
        '
        'ListBox_M3
        '
        Me.ListBox_M3.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox_M3.FormattingEnabled = True
        Me.ListBox_M3.ItemHeight = 12
        Me.ListBox_M3.Items.AddRange(New Object() {"=0 : Off", "=1 : On"})
        Me.ListBox_M3.Location = New System.Drawing.Point(83, 137)
        Me.ListBox_M3.Name = "ListBox_M3"
        Me.ListBox_M3.Size = New System.Drawing.Size(56, 28)
        Me.ListBox_M3.TabIndex = 191
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(25, 115)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(49, 19)
        Me.CheckBox1.TabIndex = 192
        Me.CheckBox1.Text = "Abbe"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(60, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(14, 15)
        Me.Label4.TabIndex = 169
        Me.Label4.Text = "k"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(16, 142)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(45, 15)
        Me.Label57.TabIndex = 190
        Me.Label57.Text = "Output"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(60, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(14, 15)
        Me.Label3.TabIndex = 168
        Me.Label3.Text = "n"
        '
        'TextBox_M3
        '
        Me.TextBox_M3.Location = New System.Drawing.Point(94, 76)
        Me.TextBox_M3.Name = "TextBox_M3"
        Me.TextBox_M3.Size = New System.Drawing.Size(52, 19)
        Me.TextBox_M3.TabIndex = 114
        Me.TextBox_M3.Text = "1.0"
        '
        'RadioButton_M3
        '
        Me.RadioButton_M3.AutoSize = True
        Me.RadioButton_M3.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton_M3.Location = New System.Drawing.Point(2, 76)
        Me.RadioButton_M3.Name = "RadioButton_M3"
        Me.RadioButton_M3.Size = New System.Drawing.Size(60, 19)
        Me.RadioButton_M3.TabIndex = 113
        Me.RadioButton_M3.Text = "Direct"
        Me.RadioButton_M3.UseVisualStyleBackColor = True
        '
        'Button_M2
        '
        Me.Button_M2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_M2.Location = New System.Drawing.Point(17, 48)
        Me.Button_M2.Name = "Button_M2"
        Me.Button_M2.Size = New System.Drawing.Size(52, 22)
        Me.Button_M2.TabIndex = 112
        Me.Button_M2.Text = "nk.dat"
        Me.Button_M2.UseVisualStyleBackColor = True
        '
        'RadioButton_M2
        '
        Me.RadioButton_M2.AutoSize = True
        Me.RadioButton_M2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton_M2.Location = New System.Drawing.Point(2, 31)
        Me.RadioButton_M2.Name = "RadioButton_M2"
        Me.RadioButton_M2.Size = New System.Drawing.Size(71, 19)
        Me.RadioButton_M2.TabIndex = 1
        Me.RadioButton_M2.Text = "External"
        Me.RadioButton_M2.UseVisualStyleBackColor = True
        '
        'RadioButton_M1
        '
        Me.RadioButton_M1.AutoSize = True
        Me.RadioButton_M1.Checked = True
        Me.RadioButton_M1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton_M1.Location = New System.Drawing.Point(2, 0)
        Me.RadioButton_M1.Name = "RadioButton_M1"
        Me.RadioButton_M1.Size = New System.Drawing.Size(68, 19)
        Me.RadioButton_M1.TabIndex = 0
        Me.RadioButton_M1.TabStop = True
        Me.RadioButton_M1.Text = "Internal"
        Me.RadioButton_M1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(2, 113)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 15)
        Me.Label2.TabIndex = 165
        Me.Label2.Text = "Thickness"
        '
        'TextBox_B1
        '
        Me.TextBox_B1.Location = New System.Drawing.Point(79, 112)
        Me.TextBox_B1.Name = "TextBox_B1"
        Me.TextBox_B1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_B1.Size = New System.Drawing.Size(45, 19)
        Me.TextBox_B1.TabIndex = 166
        Me.TextBox_B1.Text = "0.0"
        '
        'Add_M1
        '
        Me.Add_M1.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Add_M1.ForeColor = System.Drawing.Color.Red
        Me.Add_M1.Location = New System.Drawing.Point(149, 75)
        Me.Add_M1.Name = "Add_M1"
        Me.Add_M1.Size = New System.Drawing.Size(26, 24)
        Me.Add_M1.TabIndex = 168
        Me.Add_M1.Text = ";"
        Me.Add_M1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Add_M1.UseVisualStyleBackColor = True
        '
        'Rm_M
        '
        Me.Rm_M.Font = New System.Drawing.Font("Webdings", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Rm_M.Location = New System.Drawing.Point(149, 99)
        Me.Rm_M.Name = "Rm_M"
        Me.Rm_M.Size = New System.Drawing.Size(25, 26)
        Me.Rm_M.TabIndex = 169
        Me.Rm_M.Text = "r"
        Me.Rm_M.UseVisualStyleBackColor = True
        '
        'Down_M
        '
        Me.Down_M.Font = New System.Drawing.Font("Wingdings 3", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Down_M.Location = New System.Drawing.Point(149, 75)
        Me.Down_M.Name = "Down_M"
        Me.Down_M.Size = New System.Drawing.Size(25, 24)
        Me.Down_M.TabIndex = 171
        Me.Down_M.Text = "q"
        Me.Down_M.UseVisualStyleBackColor = True
        '
        'Up_M
        '
        Me.Up_M.Font = New System.Drawing.Font("Wingdings 3", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Up_M.Location = New System.Drawing.Point(149, 51)
        Me.Up_M.Name = "Up_M"
        Me.Up_M.Size = New System.Drawing.Size(26, 24)
        Me.Up_M.TabIndex = 170
        Me.Up_M.Text = "p"
        Me.Up_M.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.IndianRed
        Me.Label6.Location = New System.Drawing.Point(2, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 15)
        Me.Label6.TabIndex = 173
        Me.Label6.Text = "Material No."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(2, 133)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 30)
        Me.Label7.TabIndex = 175
        Me.Label7.Text = "To Foreground  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        setting"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.HScrolledListBox_M)
        Me.Panel2.Controls.Add(Me.Panel_M1)
        Me.Panel2.Controls.Add(Me.Panel_Md)
        Me.Panel2.Controls.Add(Me.Add_M2)
        Me.Panel2.Controls.Add(Me.Cancel_M)
        Me.Panel2.Controls.Add(Me.Add_M1)
        Me.Panel2.Controls.Add(Me.Rm_M)
        Me.Panel2.Controls.Add(Me.Down_M)
        Me.Panel2.Controls.Add(Me.Up_M)
        Me.Panel2.Controls.Add(Me.Add_M0)
        Me.Panel2.Controls.Add(Me.Edit_M)
        Me.Panel2.Location = New System.Drawing.Point(110, 82)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(415, 180)
        Me.Panel2.TabIndex = 176
        '
        'HScrolledListBox_M
        '
        Me.HScrolledListBox_M.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.HScrolledListBox_M.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HScrolledListBox_M.FormattingEnabled = True
        Me.HScrolledListBox_M.HorizontalExtent = 315
        Me.HScrolledListBox_M.HorizontalScrollbar = True
        Me.HScrolledListBox_M.ItemHeight = 12
        Me.HScrolledListBox_M.Location = New System.Drawing.Point(175, 21)
        Me.HScrolledListBox_M.Name = "HScrolledListBox_M"
        Me.HScrolledListBox_M.ScrollAlwaysVisible = True
        Me.HScrolledListBox_M.Size = New System.Drawing.Size(239, 148)
        Me.HScrolledListBox_M.TabIndex = 187
        '
        'Panel_Md
        '
        Me.Panel_Md.Controls.Add(Me.HScrolledListBox_Md)
        Me.Panel_Md.Location = New System.Drawing.Point(175, 7)
        Me.Panel_Md.Name = "Panel_Md"
        Me.Panel_Md.Size = New System.Drawing.Size(238, 25)
        Me.Panel_Md.TabIndex = 190
        '
        'HScrolledListBox_Md
        '
        Me.HScrolledListBox_Md.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.HScrolledListBox_Md.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HScrolledListBox_Md.FormattingEnabled = True
        Me.HScrolledListBox_Md.HorizontalScrollbar = True
        Me.HScrolledListBox_Md.ItemHeight = 12
        Me.HScrolledListBox_Md.Items.AddRange(New Object() {"* km   *    Name  ko        an        ab        ak"})
        Me.HScrolledListBox_Md.Location = New System.Drawing.Point(0, 0)
        Me.HScrolledListBox_Md.Name = "HScrolledListBox_Md"
        Me.HScrolledListBox_Md.Size = New System.Drawing.Size(700, 28)
        Me.HScrolledListBox_Md.TabIndex = 193
        '
        'Add_M2
        '
        Me.Add_M2.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Add_M2.ForeColor = System.Drawing.Color.Red
        Me.Add_M2.Location = New System.Drawing.Point(149, 99)
        Me.Add_M2.Name = "Add_M2"
        Me.Add_M2.Size = New System.Drawing.Size(26, 24)
        Me.Add_M2.TabIndex = 191
        Me.Add_M2.Text = "9"
        Me.Add_M2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Add_M2.UseVisualStyleBackColor = True
        '
        'Cancel_M
        '
        Me.Cancel_M.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Cancel_M.ForeColor = System.Drawing.Color.Red
        Me.Cancel_M.Location = New System.Drawing.Point(149, 51)
        Me.Cancel_M.Name = "Cancel_M"
        Me.Cancel_M.Size = New System.Drawing.Size(26, 24)
        Me.Cancel_M.TabIndex = 183
        Me.Cancel_M.Text = "N"
        Me.Cancel_M.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cancel_M.UseVisualStyleBackColor = True
        '
        'Add_M0
        '
        Me.Add_M0.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Add_M0.ForeColor = System.Drawing.Color.Red
        Me.Add_M0.Location = New System.Drawing.Point(149, 27)
        Me.Add_M0.Name = "Add_M0"
        Me.Add_M0.Size = New System.Drawing.Size(26, 24)
        Me.Add_M0.TabIndex = 182
        Me.Add_M0.Text = "g"
        Me.Add_M0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Add_M0.UseVisualStyleBackColor = True
        '
        'Edit_M
        '
        Me.Edit_M.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Edit_M.ForeColor = System.Drawing.Color.Red
        Me.Edit_M.Location = New System.Drawing.Point(149, 27)
        Me.Edit_M.Name = "Edit_M"
        Me.Edit_M.Size = New System.Drawing.Size(26, 24)
        Me.Edit_M.TabIndex = 192
        Me.Edit_M.Text = "f"
        Me.Edit_M.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.HScrolledListBox_B)
        Me.Panel3.Controls.Add(Me.Panel_B1)
        Me.Panel3.Controls.Add(Me.Panel_Bd)
        Me.Panel3.Controls.Add(Me.Add_B1)
        Me.Panel3.Controls.Add(Me.Add_B2)
        Me.Panel3.Controls.Add(Me.Cancel_B)
        Me.Panel3.Controls.Add(Me.Down_B)
        Me.Panel3.Controls.Add(Me.Rm_B)
        Me.Panel3.Controls.Add(Me.Up_B)
        Me.Panel3.Controls.Add(Me.Add_B0)
        Me.Panel3.Controls.Add(Me.Edit_B)
        Me.Panel3.Location = New System.Drawing.Point(110, 274)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(415, 199)
        Me.Panel3.TabIndex = 177
        '
        'HScrolledListBox_B
        '
        Me.HScrolledListBox_B.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.HScrolledListBox_B.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HScrolledListBox_B.FormattingEnabled = True
        Me.HScrolledListBox_B.HorizontalScrollbar = True
        Me.HScrolledListBox_B.ItemHeight = 12
        Me.HScrolledListBox_B.Location = New System.Drawing.Point(175, 22)
        Me.HScrolledListBox_B.Name = "HScrolledListBox_B"
        Me.HScrolledListBox_B.ScrollAlwaysVisible = True
        Me.HScrolledListBox_B.Size = New System.Drawing.Size(239, 172)
        Me.HScrolledListBox_B.TabIndex = 191
        '
        'Panel_B1
        '
        Me.Panel_B1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_B1.Controls.Add(Me.CheckBox2)
        Me.Panel_B1.Controls.Add(Me.ListBox_B1)
        Me.Panel_B1.Controls.Add(Me.NumericUpDown_B)
        Me.Panel_B1.Controls.Add(Me.Label14)
        Me.Panel_B1.Controls.Add(Me.Label_B3)
        Me.Panel_B1.Controls.Add(Me.Label_B4)
        Me.Panel_B1.Controls.Add(Me.Label_B1)
        Me.Panel_B1.Controls.Add(Me.Label_B2)
        Me.Panel_B1.Controls.Add(Me.NumericUpDown_Bp)
        Me.Panel_B1.Controls.Add(Me.Label101)
        Me.Panel_B1.Controls.Add(Me.Label100)
        Me.Panel_B1.Controls.Add(Me.Label99)
        Me.Panel_B1.Controls.Add(Me.TextBox_B)
        Me.Panel_B1.Controls.Add(Me.Label47)
        Me.Panel_B1.Controls.Add(Me.Label6)
        Me.Panel_B1.Controls.Add(Me.TextBox_B1)
        Me.Panel_B1.Controls.Add(Me.Label2)
        Me.Panel_B1.Controls.Add(Me.Label7)
        Me.Panel_B1.Location = New System.Drawing.Point(-1, 5)
        Me.Panel_B1.Name = "Panel_B1"
        Me.Panel_B1.Size = New System.Drawing.Size(150, 190)
        Me.Panel_B1.TabIndex = 176
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(6, 163)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(43, 19)
        Me.CheckBox2.TabIndex = 310
        Me.CheckBox2.Text = "Cut"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'ListBox_B1
        '
        Me.ListBox_B1.BackColor = System.Drawing.Color.White
        Me.ListBox_B1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox_B1.ForeColor = System.Drawing.Color.Black
        Me.ListBox_B1.FormattingEnabled = True
        Me.ListBox_B1.ItemHeight = 12
        Me.ListBox_B1.Items.AddRange(New Object() {"=0 : Nothing", "=1 : On layer ", "=2 : (Upper surface)", "=3 : (Lower surface)"})
        Me.ListBox_B1.Location = New System.Drawing.Point(34, 18)
        Me.ListBox_B1.Name = "ListBox_B1"
        Me.ListBox_B1.Size = New System.Drawing.Size(110, 52)
        Me.ListBox_B1.TabIndex = 302
        '
        'NumericUpDown_B
        '
        Me.NumericUpDown_B.ForeColor = System.Drawing.Color.Black
        Me.NumericUpDown_B.Location = New System.Drawing.Point(99, 72)
        Me.NumericUpDown_B.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NumericUpDown_B.Name = "NumericUpDown_B"
        Me.NumericUpDown_B.Size = New System.Drawing.Size(44, 19)
        Me.NumericUpDown_B.TabIndex = 185
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(2, 17)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(30, 15)
        Me.Label14.TabIndex = 307
        Me.Label14.Text = "view"
        '
        'Label_B3
        '
        Me.Label_B3.AutoSize = True
        Me.Label_B3.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_B3.Location = New System.Drawing.Point(2, 2)
        Me.Label_B3.Name = "Label_B3"
        Me.Label_B3.Size = New System.Drawing.Size(145, 15)
        Me.Label_B3.TabIndex = 301
        Me.Label_B3.Text = "Source position / Intensity"
        '
        'Label_B4
        '
        Me.Label_B4.AutoSize = True
        Me.Label_B4.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_B4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label_B4.Location = New System.Drawing.Point(13, 35)
        Me.Label_B4.Name = "Label_B4"
        Me.Label_B4.Size = New System.Drawing.Size(18, 15)
        Me.Label_B4.TabIndex = 299
        Me.Label_B4.Text = "kl"
        '
        'Label_B1
        '
        Me.Label_B1.AutoSize = True
        Me.Label_B1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_B1.Location = New System.Drawing.Point(2, 92)
        Me.Label_B1.Name = "Label_B1"
        Me.Label_B1.Size = New System.Drawing.Size(81, 15)
        Me.Label_B1.TabIndex = 227
        Me.Label_B1.Text = "Layer division"
        '
        'Label_B2
        '
        Me.Label_B2.AutoSize = True
        Me.Label_B2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_B2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label_B2.Location = New System.Drawing.Point(87, 92)
        Me.Label_B2.Name = "Label_B2"
        Me.Label_B2.Size = New System.Drawing.Size(20, 15)
        Me.Label_B2.TabIndex = 226
        Me.Label_B2.Text = "kp"
        '
        'NumericUpDown_Bp
        '
        Me.NumericUpDown_Bp.Location = New System.Drawing.Point(109, 92)
        Me.NumericUpDown_Bp.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown_Bp.Name = "NumericUpDown_Bp"
        Me.NumericUpDown_Bp.Size = New System.Drawing.Size(34, 19)
        Me.NumericUpDown_Bp.TabIndex = 225
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label101.Location = New System.Drawing.Point(76, 72)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(24, 15)
        Me.Label101.TabIndex = 224
        Me.Label101.Text = "km"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label100.Location = New System.Drawing.Point(61, 113)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(18, 15)
        Me.Label100.TabIndex = 223
        Me.Label100.Text = "tk"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label99.Location = New System.Drawing.Point(74, 149)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(18, 15)
        Me.Label99.TabIndex = 222
        Me.Label99.Text = "kf"
        '
        'TextBox_B
        '
        Me.TextBox_B.AcceptsReturn = True
        Me.TextBox_B.ForeColor = System.Drawing.Color.Black
        Me.TextBox_B.Location = New System.Drawing.Point(95, 132)
        Me.TextBox_B.MaxLength = 100
        Me.TextBox_B.Multiline = True
        Me.TextBox_B.Name = "TextBox_B"
        Me.TextBox_B.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox_B.Size = New System.Drawing.Size(48, 54)
        Me.TextBox_B.TabIndex = 203
        Me.TextBox_B.Text = "0"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(124, 114)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(24, 15)
        Me.Label47.TabIndex = 202
        Me.Label47.Text = "μm"
        '
        'Panel_Bd
        '
        Me.Panel_Bd.Controls.Add(Me.HScrolledListBox_Bd)
        Me.Panel_Bd.Location = New System.Drawing.Point(175, 8)
        Me.Panel_Bd.Name = "Panel_Bd"
        Me.Panel_Bd.Size = New System.Drawing.Size(238, 25)
        Me.Panel_Bd.TabIndex = 190
        '
        'HScrolledListBox_Bd
        '
        Me.HScrolledListBox_Bd.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.HScrolledListBox_Bd.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HScrolledListBox_Bd.FormattingEnabled = True
        Me.HScrolledListBox_Bd.HorizontalScrollbar = True
        Me.HScrolledListBox_Bd.ItemHeight = 12
        Me.HScrolledListBox_Bd.Items.AddRange(New Object() {"* kb  kl  km  kp       tk   kf    *    *    *    *    *    *    *    *    *    *    *    *    *    *    *    *"})
        Me.HScrolledListBox_Bd.Location = New System.Drawing.Point(0, 0)
        Me.HScrolledListBox_Bd.Name = "HScrolledListBox_Bd"
        Me.HScrolledListBox_Bd.Size = New System.Drawing.Size(700, 28)
        Me.HScrolledListBox_Bd.TabIndex = 194
        '
        'Add_B2
        '
        Me.Add_B2.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Add_B2.ForeColor = System.Drawing.Color.Red
        Me.Add_B2.Location = New System.Drawing.Point(149, 109)
        Me.Add_B2.Name = "Add_B2"
        Me.Add_B2.Size = New System.Drawing.Size(26, 24)
        Me.Add_B2.TabIndex = 192
        Me.Add_B2.Text = "9"
        Me.Add_B2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Add_B2.UseVisualStyleBackColor = True
        '
        'Cancel_B
        '
        Me.Cancel_B.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Cancel_B.ForeColor = System.Drawing.Color.Red
        Me.Cancel_B.Location = New System.Drawing.Point(149, 61)
        Me.Cancel_B.Name = "Cancel_B"
        Me.Cancel_B.Size = New System.Drawing.Size(26, 24)
        Me.Cancel_B.TabIndex = 184
        Me.Cancel_B.Text = "N"
        Me.Cancel_B.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cancel_B.UseVisualStyleBackColor = True
        '
        'Add_B0
        '
        Me.Add_B0.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Add_B0.ForeColor = System.Drawing.Color.Red
        Me.Add_B0.Location = New System.Drawing.Point(149, 37)
        Me.Add_B0.Name = "Add_B0"
        Me.Add_B0.Size = New System.Drawing.Size(26, 24)
        Me.Add_B0.TabIndex = 181
        Me.Add_B0.Text = "g"
        Me.Add_B0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Add_B0.UseVisualStyleBackColor = True
        '
        'Edit_B
        '
        Me.Edit_B.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Edit_B.ForeColor = System.Drawing.Color.Red
        Me.Edit_B.Location = New System.Drawing.Point(149, 35)
        Me.Edit_B.Name = "Edit_B"
        Me.Edit_B.Size = New System.Drawing.Size(26, 24)
        Me.Edit_B.TabIndex = 193
        Me.Edit_B.Text = "f"
        Me.Edit_B.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(256, 264)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(125, 15)
        Me.Label8.TabIndex = 176
        Me.Label8.Text = "Base layer setting (kb)"
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.HScrolledListBox_F)
        Me.Panel5.Controls.Add(Me.HScrollBar1)
        Me.Panel5.Controls.Add(Me.Panel_F1)
        Me.Panel5.Controls.Add(Me.Panel_Fd)
        Me.Panel5.Controls.Add(Me.Add_F2)
        Me.Panel5.Controls.Add(Me.Cancel_F)
        Me.Panel5.Controls.Add(Me.Add_F1)
        Me.Panel5.Controls.Add(Me.Up_F)
        Me.Panel5.Controls.Add(Me.Down_F)
        Me.Panel5.Controls.Add(Me.Rm_F)
        Me.Panel5.Controls.Add(Me.Add_F0)
        Me.Panel5.Controls.Add(Me.Edit_F)
        Me.Panel5.Location = New System.Drawing.Point(3, 485)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(522, 251)
        Me.Panel5.TabIndex = 178
        '
        'HScrolledListBox_F
        '
        Me.HScrolledListBox_F.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.HScrolledListBox_F.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HScrolledListBox_F.FormattingEnabled = True
        Me.HScrolledListBox_F.HorizontalExtent = 684
        Me.HScrolledListBox_F.HorizontalScrollbar = True
        Me.HScrolledListBox_F.ItemHeight = 12
        Me.HScrolledListBox_F.Location = New System.Drawing.Point(293, 22)
        Me.HScrolledListBox_F.Name = "HScrolledListBox_F"
        Me.HScrolledListBox_F.ScrollAlwaysVisible = True
        Me.HScrolledListBox_F.Size = New System.Drawing.Size(228, 220)
        Me.HScrolledListBox_F.TabIndex = 186
        '
        'HScrollBar1
        '
        Me.HScrollBar1.Location = New System.Drawing.Point(353, 174)
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(8, 8)
        Me.HScrollBar1.TabIndex = 190
        '
        'Panel_F1
        '
        Me.Panel_F1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_F1.Controls.Add(Me.CheckBox_F)
        Me.Panel_F1.Controls.Add(Me.TextBox_F)
        Me.Panel_F1.Controls.Add(Me.NumericUpDown_F)
        Me.Panel_F1.Controls.Add(Me.ListBox_F2)
        Me.Panel_F1.Controls.Add(Me.Label_F)
        Me.Panel_F1.Controls.Add(Me.Label102)
        Me.Panel_F1.Controls.Add(Me.Label98)
        Me.Panel_F1.Controls.Add(Me.Label10)
        Me.Panel_F1.Controls.Add(Me.Label97)
        Me.Panel_F1.Controls.Add(Me.Label12)
        Me.Panel_F1.Controls.Add(Me.Label95)
        Me.Panel_F1.Controls.Add(Me.Label11)
        Me.Panel_F1.Controls.Add(Me.Button_F2)
        Me.Panel_F1.Controls.Add(Me.Label16)
        Me.Panel_F1.Controls.Add(Me.ListBox_F4)
        Me.Panel_F1.Controls.Add(Me.ListBox_F1)
        Me.Panel_F1.Controls.Add(Me.Panel8)
        Me.Panel_F1.Location = New System.Drawing.Point(4, 9)
        Me.Panel_F1.Name = "Panel_F1"
        Me.Panel_F1.Size = New System.Drawing.Size(264, 236)
        Me.Panel_F1.TabIndex = 176
        '
        'CheckBox_F
        '
        Me.CheckBox_F.AutoSize = True
        Me.CheckBox_F.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox_F.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_F.Location = New System.Drawing.Point(100, 91)
        Me.CheckBox_F.Name = "CheckBox_F"
        Me.CheckBox_F.Size = New System.Drawing.Size(12, 11)
        Me.CheckBox_F.TabIndex = 223
        Me.CheckBox_F.UseVisualStyleBackColor = True
        '
        'TextBox_F
        '
        Me.TextBox_F.AcceptsReturn = True
        Me.TextBox_F.Location = New System.Drawing.Point(225, 17)
        Me.TextBox_F.MaxLength = 100
        Me.TextBox_F.Name = "TextBox_F"
        Me.TextBox_F.Size = New System.Drawing.Size(35, 19)
        Me.TextBox_F.TabIndex = 204
        Me.TextBox_F.Text = "0"
        '
        'NumericUpDown_F
        '
        Me.NumericUpDown_F.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown_F.ForeColor = System.Drawing.Color.Black
        Me.NumericUpDown_F.Location = New System.Drawing.Point(97, 3)
        Me.NumericUpDown_F.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NumericUpDown_F.Name = "NumericUpDown_F"
        Me.NumericUpDown_F.Size = New System.Drawing.Size(44, 19)
        Me.NumericUpDown_F.TabIndex = 188
        '
        'ListBox_F2
        '
        Me.ListBox_F2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox_F2.FormattingEnabled = True
        Me.ListBox_F2.HorizontalScrollbar = True
        Me.ListBox_F2.ItemHeight = 12
        Me.ListBox_F2.Location = New System.Drawing.Point(64, 105)
        Me.ListBox_F2.Name = "ListBox_F2"
        Me.ListBox_F2.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.ListBox_F2.Size = New System.Drawing.Size(47, 124)
        Me.ListBox_F2.TabIndex = 227
        '
        'Label_F
        '
        Me.Label_F.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_F.Location = New System.Drawing.Point(53, 88)
        Me.Label_F.Name = "Label_F"
        Me.Label_F.Size = New System.Drawing.Size(65, 16)
        Me.Label_F.TabIndex = 226
        Me.Label_F.Text = "Reverse    "
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label102.Location = New System.Drawing.Point(74, 4)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(24, 15)
        Me.Label102.TabIndex = 225
        Me.Label102.Text = "km"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label98.Location = New System.Drawing.Point(203, 18)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(19, 15)
        Me.Label98.TabIndex = 221
        Me.Label98.Text = "kr"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.IndianRed
        Me.Label10.Location = New System.Drawing.Point(2, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 15)
        Me.Label10.TabIndex = 173
        Me.Label10.Text = "Material No."
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label97.Location = New System.Drawing.Point(28, 49)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(20, 15)
        Me.Label97.TabIndex = 220
        Me.Label97.Text = "kd"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Green
        Me.Label12.Location = New System.Drawing.Point(146, 2)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(81, 30)
        Me.Label12.TabIndex = 175
        Me.Label12.Text = "To Restriction" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     setting"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label95.Location = New System.Drawing.Point(27, 88)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(18, 15)
        Me.Label95.TabIndex = 219
        Me.Label95.Text = "kt"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(1, 26)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 17)
        Me.Label11.TabIndex = 165
        Me.Label11.Text = "Definition mode"
        '
        'Button_F2
        '
        Me.Button_F2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_F2.Location = New System.Drawing.Point(6, 103)
        Me.Button_F2.Name = "Button_F2"
        Me.Button_F2.Size = New System.Drawing.Size(57, 22)
        Me.Button_F2.TabIndex = 206
        Me.Button_F2.Text = "sub.dat"
        Me.Button_F2.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(1, 71)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(87, 16)
        Me.Label16.TabIndex = 178
        Me.Label16.Text = "Structure type"
        '
        'ListBox_F4
        '
        Me.ListBox_F4.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox_F4.FormattingEnabled = True
        Me.ListBox_F4.HorizontalScrollbar = True
        Me.ListBox_F4.ItemHeight = 12
        Me.ListBox_F4.Items.AddRange(New Object() {"0 : Nothing", "1 : Rectangular", "2 : Elliptic", "3 : Hexagon top/bottom", "4 : Hexagon left/right", "5 : Diamond", "6 : Triangular 1st-quadrant", "7 : Triangular 2nd-quadrant", "8 : Triangular 3rd-quadrant", "9 : Triangular 4th-quadrant", "10: Lattice linear ", "11: Lattice elliptic", "12: Lattice dodecagonal", "13: Lattice 15-degrees-rotated", "14: Lattice 18-corner-polygonal", "15: Lattice 10-degrees-rotated", "16: Lattice hexagonal", "17: Lattice 30-degrees-rotated"})
        Me.ListBox_F4.Location = New System.Drawing.Point(3, 105)
        Me.ListBox_F4.Name = "ListBox_F4"
        Me.ListBox_F4.Size = New System.Drawing.Size(116, 124)
        Me.ListBox_F4.TabIndex = 179
        '
        'ListBox_F1
        '
        Me.ListBox_F1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox_F1.FormattingEnabled = True
        Me.ListBox_F1.ItemHeight = 12
        Me.ListBox_F1.Items.AddRange(New Object() {"=0 : Internal", "=1 : sub.dat"})
        Me.ListBox_F1.Location = New System.Drawing.Point(50, 43)
        Me.ListBox_F1.Name = "ListBox_F1"
        Me.ListBox_F1.Size = New System.Drawing.Size(68, 28)
        Me.ListBox_F1.TabIndex = 2
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.Label93)
        Me.Panel8.Controls.Add(Me.Label92)
        Me.Panel8.Controls.Add(Me.Label90)
        Me.Panel8.Controls.Add(Me.Label88)
        Me.Panel8.Controls.Add(Me.Label86)
        Me.Panel8.Controls.Add(Me.Label84)
        Me.Panel8.Controls.Add(Me.Label82)
        Me.Panel8.Controls.Add(Me.Label80)
        Me.Panel8.Controls.Add(Me.Label78)
        Me.Panel8.Controls.Add(Me.Label49)
        Me.Panel8.Controls.Add(Me.Label48)
        Me.Panel8.Controls.Add(Me.Label46)
        Me.Panel8.Controls.Add(Me.Label_F5a)
        Me.Panel8.Controls.Add(Me.Label44)
        Me.Panel8.Controls.Add(Me.Label43)
        Me.Panel8.Controls.Add(Me.Label42)
        Me.Panel8.Controls.Add(Me.Label_F9)
        Me.Panel8.Controls.Add(Me.Label_F8)
        Me.Panel8.Controls.Add(Me.Label19)
        Me.Panel8.Controls.Add(Me.Label20)
        Me.Panel8.Controls.Add(Me.Label_F5)
        Me.Panel8.Controls.Add(Me.Label_F4)
        Me.Panel8.Controls.Add(Me.Label_F3)
        Me.Panel8.Controls.Add(Me.Label_F2)
        Me.Panel8.Controls.Add(Me.Label13)
        Me.Panel8.Controls.Add(Me.TextBox_F9)
        Me.Panel8.Controls.Add(Me.TextBox_F8)
        Me.Panel8.Controls.Add(Me.TextBox_F7)
        Me.Panel8.Controls.Add(Me.TextBox_F6)
        Me.Panel8.Controls.Add(Me.TextBox_F5)
        Me.Panel8.Controls.Add(Me.TextBox_F4)
        Me.Panel8.Controls.Add(Me.TextBox_F3)
        Me.Panel8.Controls.Add(Me.TextBox_F2)
        Me.Panel8.Controls.Add(Me.TextBox_F1)
        Me.Panel8.Location = New System.Drawing.Point(122, 37)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(138, 195)
        Me.Panel8.TabIndex = 181
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label93.Location = New System.Drawing.Point(51, 170)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(19, 15)
        Me.Label93.TabIndex = 226
        Me.Label93.Text = "xq"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label92.Location = New System.Drawing.Point(51, 150)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(19, 15)
        Me.Label92.TabIndex = 225
        Me.Label92.Text = "xp"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label90.Location = New System.Drawing.Point(51, 129)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(18, 15)
        Me.Label90.TabIndex = 224
        Me.Label90.Text = "sy"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label88.Location = New System.Drawing.Point(51, 108)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(18, 15)
        Me.Label88.TabIndex = 223
        Me.Label88.Text = "sx"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label86.Location = New System.Drawing.Point(51, 66)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(21, 15)
        Me.Label86.TabIndex = 222
        Me.Label86.Text = "wx"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label84.Location = New System.Drawing.Point(51, 86)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(21, 15)
        Me.Label84.TabIndex = 221
        Me.Label84.Text = "wy"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label82.Location = New System.Drawing.Point(51, 44)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(19, 15)
        Me.Label82.TabIndex = 220
        Me.Label82.Text = "py"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label80.Location = New System.Drawing.Point(51, 23)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(19, 15)
        Me.Label80.TabIndex = 219
        Me.Label80.Text = "px"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label78.Location = New System.Drawing.Point(51, 3)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(18, 15)
        Me.Label78.TabIndex = 218
        Me.Label78.Text = "ps"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(111, 4)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(25, 15)
        Me.Label49.TabIndex = 209
        Me.Label49.Text = "deg"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(111, 130)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(24, 15)
        Me.Label48.TabIndex = 208
        Me.Label48.Text = "μm"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(111, 109)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(24, 15)
        Me.Label46.TabIndex = 207
        Me.Label46.Text = "μm"
        '
        'Label_F5a
        '
        Me.Label_F5a.AutoSize = True
        Me.Label_F5a.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_F5a.Location = New System.Drawing.Point(111, 88)
        Me.Label_F5a.Name = "Label_F5a"
        Me.Label_F5a.Size = New System.Drawing.Size(24, 15)
        Me.Label_F5a.TabIndex = 206
        Me.Label_F5a.Text = "μm"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(111, 67)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(24, 15)
        Me.Label44.TabIndex = 205
        Me.Label44.Text = "μm"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(111, 46)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(24, 15)
        Me.Label43.TabIndex = 204
        Me.Label43.Text = "μm"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(111, 25)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(24, 15)
        Me.Label42.TabIndex = 203
        Me.Label42.Text = "μm"
        '
        'Label_F9
        '
        Me.Label_F9.AutoSize = True
        Me.Label_F9.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_F9.Location = New System.Drawing.Point(3, 170)
        Me.Label_F9.Name = "Label_F9"
        Me.Label_F9.Size = New System.Drawing.Size(49, 15)
        Me.Label_F9.TabIndex = 184
        Me.Label_F9.Text = "G-offset"
        '
        'Label_F8
        '
        Me.Label_F8.AutoSize = True
        Me.Label_F8.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_F8.Location = New System.Drawing.Point(3, 150)
        Me.Label_F8.Name = "Label_F8"
        Me.Label_F8.Size = New System.Drawing.Size(43, 15)
        Me.Label_F8.TabIndex = 183
        Me.Label_F8.Text = "G-duty"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(3, 129)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(41, 15)
        Me.Label19.TabIndex = 182
        Me.Label19.Text = "y-shift"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(3, 108)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(41, 15)
        Me.Label20.TabIndex = 181
        Me.Label20.Text = "x-shift"
        '
        'Label_F5
        '
        Me.Label_F5.AutoSize = True
        Me.Label_F5.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_F5.Location = New System.Drawing.Point(3, 87)
        Me.Label_F5.Name = "Label_F5"
        Me.Label_F5.Size = New System.Drawing.Size(46, 15)
        Me.Label_F5.TabIndex = 180
        Me.Label_F5.Text = "y-width"
        '
        'Label_F4
        '
        Me.Label_F4.AutoSize = True
        Me.Label_F4.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_F4.Location = New System.Drawing.Point(3, 66)
        Me.Label_F4.Name = "Label_F4"
        Me.Label_F4.Size = New System.Drawing.Size(46, 15)
        Me.Label_F4.TabIndex = 179
        Me.Label_F4.Text = "x-width"
        '
        'Label_F3
        '
        Me.Label_F3.AutoSize = True
        Me.Label_F3.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_F3.Location = New System.Drawing.Point(3, 45)
        Me.Label_F3.Name = "Label_F3"
        Me.Label_F3.Size = New System.Drawing.Size(50, 15)
        Me.Label_F3.TabIndex = 178
        Me.Label_F3.Text = "y-period"
        '
        'Label_F2
        '
        Me.Label_F2.AutoSize = True
        Me.Label_F2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_F2.Location = New System.Drawing.Point(3, 24)
        Me.Label_F2.Name = "Label_F2"
        Me.Label_F2.Size = New System.Drawing.Size(50, 15)
        Me.Label_F2.TabIndex = 177
        Me.Label_F2.Text = "x-period"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(3, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 15)
        Me.Label13.TabIndex = 176
        Me.Label13.Text = "Rotation"
        '
        'TextBox_F9
        '
        Me.TextBox_F9.Location = New System.Drawing.Point(71, 171)
        Me.TextBox_F9.Name = "TextBox_F9"
        Me.TextBox_F9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_F9.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_F9.TabIndex = 175
        Me.TextBox_F9.Text = "0.0"
        '
        'TextBox_F8
        '
        Me.TextBox_F8.Location = New System.Drawing.Point(71, 150)
        Me.TextBox_F8.Name = "TextBox_F8"
        Me.TextBox_F8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_F8.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_F8.TabIndex = 174
        Me.TextBox_F8.Text = "0.0"
        '
        'TextBox_F7
        '
        Me.TextBox_F7.Location = New System.Drawing.Point(71, 129)
        Me.TextBox_F7.Name = "TextBox_F7"
        Me.TextBox_F7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_F7.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_F7.TabIndex = 173
        Me.TextBox_F7.Text = "0.0"
        '
        'TextBox_F6
        '
        Me.TextBox_F6.Location = New System.Drawing.Point(71, 108)
        Me.TextBox_F6.Name = "TextBox_F6"
        Me.TextBox_F6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_F6.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_F6.TabIndex = 172
        Me.TextBox_F6.Text = "0.0"
        '
        'TextBox_F5
        '
        Me.TextBox_F5.Location = New System.Drawing.Point(71, 87)
        Me.TextBox_F5.Name = "TextBox_F5"
        Me.TextBox_F5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_F5.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_F5.TabIndex = 171
        Me.TextBox_F5.Text = "0.5"
        '
        'TextBox_F4
        '
        Me.TextBox_F4.Location = New System.Drawing.Point(71, 66)
        Me.TextBox_F4.Name = "TextBox_F4"
        Me.TextBox_F4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_F4.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_F4.TabIndex = 170
        Me.TextBox_F4.Text = "0.5"
        '
        'TextBox_F3
        '
        Me.TextBox_F3.Location = New System.Drawing.Point(71, 45)
        Me.TextBox_F3.Name = "TextBox_F3"
        Me.TextBox_F3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_F3.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_F3.TabIndex = 169
        Me.TextBox_F3.Text = "0.0"
        '
        'TextBox_F2
        '
        Me.TextBox_F2.Location = New System.Drawing.Point(71, 24)
        Me.TextBox_F2.Name = "TextBox_F2"
        Me.TextBox_F2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_F2.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_F2.TabIndex = 168
        Me.TextBox_F2.Text = "0.0"
        '
        'TextBox_F1
        '
        Me.TextBox_F1.Location = New System.Drawing.Point(71, 3)
        Me.TextBox_F1.Name = "TextBox_F1"
        Me.TextBox_F1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_F1.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_F1.TabIndex = 167
        Me.TextBox_F1.Text = "0.0"
        '
        'Panel_Fd
        '
        Me.Panel_Fd.Controls.Add(Me.HScrolledListBox_Fd)
        Me.Panel_Fd.Location = New System.Drawing.Point(293, 8)
        Me.Panel_Fd.Name = "Panel_Fd"
        Me.Panel_Fd.Size = New System.Drawing.Size(227, 25)
        Me.Panel_Fd.TabIndex = 189
        '
        'HScrolledListBox_Fd
        '
        Me.HScrolledListBox_Fd.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.HScrolledListBox_Fd.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HScrolledListBox_Fd.FormattingEnabled = True
        Me.HScrolledListBox_Fd.HorizontalScrollbar = True
        Me.HScrolledListBox_Fd.ItemHeight = 12
        Me.HScrolledListBox_Fd.Items.AddRange(New Object() {"* kf   km   kr kd   kt      ps(deg)   px(um)    py(um)    wx(um)    wy(um)    sx(um)    sy(um)    xp        xq"})
        Me.HScrolledListBox_Fd.Location = New System.Drawing.Point(0, 0)
        Me.HScrolledListBox_Fd.Name = "HScrolledListBox_Fd"
        Me.HScrolledListBox_Fd.Size = New System.Drawing.Size(700, 28)
        Me.HScrolledListBox_Fd.TabIndex = 195
        '
        'Add_F2
        '
        Me.Add_F2.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Add_F2.ForeColor = System.Drawing.Color.Red
        Me.Add_F2.Location = New System.Drawing.Point(268, 128)
        Me.Add_F2.Name = "Add_F2"
        Me.Add_F2.Size = New System.Drawing.Size(26, 24)
        Me.Add_F2.TabIndex = 193
        Me.Add_F2.Text = "9"
        Me.Add_F2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Add_F2.UseVisualStyleBackColor = True
        '
        'Cancel_F
        '
        Me.Cancel_F.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Cancel_F.ForeColor = System.Drawing.Color.Red
        Me.Cancel_F.Location = New System.Drawing.Point(268, 80)
        Me.Cancel_F.Name = "Cancel_F"
        Me.Cancel_F.Size = New System.Drawing.Size(26, 24)
        Me.Cancel_F.TabIndex = 184
        Me.Cancel_F.Text = "N"
        Me.Cancel_F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cancel_F.UseVisualStyleBackColor = True
        '
        'Add_F1
        '
        Me.Add_F1.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Add_F1.ForeColor = System.Drawing.Color.Red
        Me.Add_F1.Location = New System.Drawing.Point(268, 104)
        Me.Add_F1.Name = "Add_F1"
        Me.Add_F1.Size = New System.Drawing.Size(26, 24)
        Me.Add_F1.TabIndex = 10
        Me.Add_F1.Text = ";"
        Me.Add_F1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Add_F1.UseVisualStyleBackColor = True
        '
        'Up_F
        '
        Me.Up_F.Font = New System.Drawing.Font("Wingdings 3", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Up_F.Location = New System.Drawing.Point(268, 79)
        Me.Up_F.Name = "Up_F"
        Me.Up_F.Size = New System.Drawing.Size(26, 24)
        Me.Up_F.TabIndex = 7
        Me.Up_F.Text = "p"
        Me.Up_F.UseVisualStyleBackColor = True
        '
        'Down_F
        '
        Me.Down_F.Font = New System.Drawing.Font("Wingdings 3", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Down_F.Location = New System.Drawing.Point(268, 103)
        Me.Down_F.Name = "Down_F"
        Me.Down_F.Size = New System.Drawing.Size(25, 24)
        Me.Down_F.TabIndex = 8
        Me.Down_F.Text = "q"
        Me.Down_F.UseVisualStyleBackColor = True
        '
        'Rm_F
        '
        Me.Rm_F.Font = New System.Drawing.Font("Webdings", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Rm_F.Location = New System.Drawing.Point(268, 127)
        Me.Rm_F.Name = "Rm_F"
        Me.Rm_F.Size = New System.Drawing.Size(25, 26)
        Me.Rm_F.TabIndex = 12
        Me.Rm_F.Text = "r"
        Me.Rm_F.UseVisualStyleBackColor = True
        '
        'Add_F0
        '
        Me.Add_F0.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Add_F0.ForeColor = System.Drawing.Color.Red
        Me.Add_F0.Location = New System.Drawing.Point(268, 56)
        Me.Add_F0.Name = "Add_F0"
        Me.Add_F0.Size = New System.Drawing.Size(26, 24)
        Me.Add_F0.TabIndex = 182
        Me.Add_F0.Text = "g"
        Me.Add_F0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Add_F0.UseVisualStyleBackColor = True
        '
        'Edit_F
        '
        Me.Edit_F.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Edit_F.ForeColor = System.Drawing.Color.Red
        Me.Edit_F.Location = New System.Drawing.Point(268, 55)
        Me.Edit_F.Name = "Edit_F"
        Me.Edit_F.Size = New System.Drawing.Size(26, 24)
        Me.Edit_F.TabIndex = 194
        Me.Edit_F.Text = "f"
        Me.Edit_F.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(173, 477)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(129, 15)
        Me.Label9.TabIndex = 176
        Me.Label9.Text = "Foreground setting (kf)"
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.Panel_L1)
        Me.Panel9.Controls.Add(Me.HScrolledListBox_L)
        Me.Panel9.Controls.Add(Me.Panel_Ld)
        Me.Panel9.Controls.Add(Me.Add_L1)
        Me.Panel9.Controls.Add(Me.Add_L2)
        Me.Panel9.Controls.Add(Me.Cancel_L)
        Me.Panel9.Controls.Add(Me.Up_L)
        Me.Panel9.Controls.Add(Me.Down_L)
        Me.Panel9.Controls.Add(Me.Rm_L)
        Me.Panel9.Controls.Add(Me.Add_L0)
        Me.Panel9.Controls.Add(Me.Edit_L)
        Me.Panel9.Location = New System.Drawing.Point(3, 749)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(522, 202)
        Me.Panel9.TabIndex = 180
        '
        'Panel_L1
        '
        Me.Panel_L1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_L1.Controls.Add(Me.CheckBox_L)
        Me.Panel_L1.Controls.Add(Me.ListBox_L2)
        Me.Panel_L1.Controls.Add(Me.Label_L)
        Me.Panel_L1.Controls.Add(Me.ListBox_L1)
        Me.Panel_L1.Controls.Add(Me.Label96)
        Me.Panel_L1.Controls.Add(Me.Label94)
        Me.Panel_L1.Controls.Add(Me.Panel11)
        Me.Panel_L1.Controls.Add(Me.Label36)
        Me.Panel_L1.Controls.Add(Me.Button_L2)
        Me.Panel_L1.Controls.Add(Me.Label34)
        Me.Panel_L1.Controls.Add(Me.ListBox_L4)
        Me.Panel_L1.Location = New System.Drawing.Point(4, 9)
        Me.Panel_L1.Name = "Panel_L1"
        Me.Panel_L1.Size = New System.Drawing.Size(263, 188)
        Me.Panel_L1.TabIndex = 176
        '
        'CheckBox_L
        '
        Me.CheckBox_L.AutoSize = True
        Me.CheckBox_L.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox_L.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_L.Location = New System.Drawing.Point(100, 66)
        Me.CheckBox_L.Name = "CheckBox_L"
        Me.CheckBox_L.Size = New System.Drawing.Size(12, 11)
        Me.CheckBox_L.TabIndex = 224
        Me.CheckBox_L.UseVisualStyleBackColor = True
        '
        'ListBox_L2
        '
        Me.ListBox_L2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox_L2.FormattingEnabled = True
        Me.ListBox_L2.HorizontalScrollbar = True
        Me.ListBox_L2.ItemHeight = 12
        Me.ListBox_L2.Location = New System.Drawing.Point(63, 80)
        Me.ListBox_L2.Name = "ListBox_L2"
        Me.ListBox_L2.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.ListBox_L2.Size = New System.Drawing.Size(47, 100)
        Me.ListBox_L2.TabIndex = 228
        '
        'Label_L
        '
        Me.Label_L.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_L.Location = New System.Drawing.Point(53, 63)
        Me.Label_L.Name = "Label_L"
        Me.Label_L.Size = New System.Drawing.Size(65, 16)
        Me.Label_L.TabIndex = 227
        Me.Label_L.Text = "Reverse    "
        '
        'ListBox_L1
        '
        Me.ListBox_L1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox_L1.FormattingEnabled = True
        Me.ListBox_L1.ItemHeight = 12
        Me.ListBox_L1.Items.AddRange(New Object() {"=0 : Internal", "=1 : sub.dat"})
        Me.ListBox_L1.Location = New System.Drawing.Point(49, 18)
        Me.ListBox_L1.Name = "ListBox_L1"
        Me.ListBox_L1.Size = New System.Drawing.Size(68, 28)
        Me.ListBox_L1.TabIndex = 2
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label96.Location = New System.Drawing.Point(27, 22)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(20, 15)
        Me.Label96.TabIndex = 219
        Me.Label96.Text = "kd"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label94.Location = New System.Drawing.Point(27, 63)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(18, 15)
        Me.Label94.TabIndex = 218
        Me.Label94.Text = "kt"
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.Label91)
        Me.Panel11.Controls.Add(Me.Label89)
        Me.Panel11.Controls.Add(Me.Label87)
        Me.Panel11.Controls.Add(Me.Label85)
        Me.Panel11.Controls.Add(Me.Label83)
        Me.Panel11.Controls.Add(Me.Label81)
        Me.Panel11.Controls.Add(Me.Label79)
        Me.Panel11.Controls.Add(Me.Label77)
        Me.Panel11.Controls.Add(Me.Label50)
        Me.Panel11.Controls.Add(Me.Label51)
        Me.Panel11.Controls.Add(Me.Label52)
        Me.Panel11.Controls.Add(Me.Label53)
        Me.Panel11.Controls.Add(Me.Label54)
        Me.Panel11.Controls.Add(Me.Label55)
        Me.Panel11.Controls.Add(Me.Label56)
        Me.Panel11.Controls.Add(Me.Label_L8)
        Me.Panel11.Controls.Add(Me.Label26)
        Me.Panel11.Controls.Add(Me.Label27)
        Me.Panel11.Controls.Add(Me.Label28)
        Me.Panel11.Controls.Add(Me.Label29)
        Me.Panel11.Controls.Add(Me.Label30)
        Me.Panel11.Controls.Add(Me.Label31)
        Me.Panel11.Controls.Add(Me.Label32)
        Me.Panel11.Controls.Add(Me.TextBox_L8)
        Me.Panel11.Controls.Add(Me.TextBox_L7)
        Me.Panel11.Controls.Add(Me.TextBox_L6)
        Me.Panel11.Controls.Add(Me.TextBox_L5)
        Me.Panel11.Controls.Add(Me.TextBox_L4)
        Me.Panel11.Controls.Add(Me.TextBox_L3)
        Me.Panel11.Controls.Add(Me.TextBox_L2)
        Me.Panel11.Controls.Add(Me.TextBox_L1)
        Me.Panel11.Location = New System.Drawing.Point(121, 5)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(138, 175)
        Me.Panel11.TabIndex = 181
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label91.Location = New System.Drawing.Point(53, 152)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(19, 15)
        Me.Label91.TabIndex = 224
        Me.Label91.Text = "xp"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label89.Location = New System.Drawing.Point(53, 131)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(18, 15)
        Me.Label89.TabIndex = 223
        Me.Label89.Text = "sy"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label87.Location = New System.Drawing.Point(53, 110)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(18, 15)
        Me.Label87.TabIndex = 222
        Me.Label87.Text = "sx"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label85.Location = New System.Drawing.Point(53, 68)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(21, 15)
        Me.Label85.TabIndex = 221
        Me.Label85.Text = "wx"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label83.Location = New System.Drawing.Point(53, 89)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(21, 15)
        Me.Label83.TabIndex = 220
        Me.Label83.Text = "wy"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label81.Location = New System.Drawing.Point(53, 47)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(19, 15)
        Me.Label81.TabIndex = 219
        Me.Label81.Text = "py"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label79.Location = New System.Drawing.Point(53, 26)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(19, 15)
        Me.Label79.TabIndex = 218
        Me.Label79.Text = "px"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label77.Location = New System.Drawing.Point(53, 6)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(18, 15)
        Me.Label77.TabIndex = 217
        Me.Label77.Text = "ps"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(111, 7)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(25, 15)
        Me.Label50.TabIndex = 216
        Me.Label50.Text = "deg"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(111, 133)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(24, 15)
        Me.Label51.TabIndex = 215
        Me.Label51.Text = "μm"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(111, 112)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(24, 15)
        Me.Label52.TabIndex = 214
        Me.Label52.Text = "μm"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(111, 91)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(24, 15)
        Me.Label53.TabIndex = 213
        Me.Label53.Text = "μm"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(111, 70)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(24, 15)
        Me.Label54.TabIndex = 212
        Me.Label54.Text = "μm"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(111, 49)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(24, 15)
        Me.Label55.TabIndex = 211
        Me.Label55.Text = "μm"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(111, 28)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(24, 15)
        Me.Label56.TabIndex = 210
        Me.Label56.Text = "μm"
        '
        'Label_L8
        '
        Me.Label_L8.AutoSize = True
        Me.Label_L8.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_L8.Location = New System.Drawing.Point(3, 151)
        Me.Label_L8.Name = "Label_L8"
        Me.Label_L8.Size = New System.Drawing.Size(46, 15)
        Me.Label_L8.TabIndex = 183
        Me.Label_L8.Text = "Ovality"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(3, 131)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(41, 15)
        Me.Label26.TabIndex = 182
        Me.Label26.Text = "y-shift"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(3, 110)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(41, 15)
        Me.Label27.TabIndex = 181
        Me.Label27.Text = "x-shift"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(3, 89)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(46, 15)
        Me.Label28.TabIndex = 180
        Me.Label28.Text = "y-width"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(3, 68)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(46, 15)
        Me.Label29.TabIndex = 179
        Me.Label29.Text = "x-width"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(3, 48)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(50, 15)
        Me.Label30.TabIndex = 178
        Me.Label30.Text = "y-period"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(3, 27)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(50, 15)
        Me.Label31.TabIndex = 177
        Me.Label31.Text = "x-period"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(3, 6)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(52, 15)
        Me.Label32.TabIndex = 176
        Me.Label32.Text = "Rotation"
        '
        'TextBox_L8
        '
        Me.TextBox_L8.Location = New System.Drawing.Point(70, 152)
        Me.TextBox_L8.Name = "TextBox_L8"
        Me.TextBox_L8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_L8.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_L8.TabIndex = 174
        Me.TextBox_L8.Text = "0.0"
        '
        'TextBox_L7
        '
        Me.TextBox_L7.Location = New System.Drawing.Point(70, 131)
        Me.TextBox_L7.Name = "TextBox_L7"
        Me.TextBox_L7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_L7.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_L7.TabIndex = 173
        Me.TextBox_L7.Text = "0.0"
        '
        'TextBox_L6
        '
        Me.TextBox_L6.Location = New System.Drawing.Point(70, 110)
        Me.TextBox_L6.Name = "TextBox_L6"
        Me.TextBox_L6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_L6.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_L6.TabIndex = 172
        Me.TextBox_L6.Text = "0.0"
        '
        'TextBox_L5
        '
        Me.TextBox_L5.Location = New System.Drawing.Point(70, 89)
        Me.TextBox_L5.Name = "TextBox_L5"
        Me.TextBox_L5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_L5.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_L5.TabIndex = 171
        Me.TextBox_L5.Text = "0.5"
        '
        'TextBox_L4
        '
        Me.TextBox_L4.Location = New System.Drawing.Point(70, 68)
        Me.TextBox_L4.Name = "TextBox_L4"
        Me.TextBox_L4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_L4.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_L4.TabIndex = 170
        Me.TextBox_L4.Text = "0.5"
        '
        'TextBox_L3
        '
        Me.TextBox_L3.Location = New System.Drawing.Point(70, 47)
        Me.TextBox_L3.Name = "TextBox_L3"
        Me.TextBox_L3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_L3.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_L3.TabIndex = 169
        Me.TextBox_L3.Text = "0.0"
        '
        'TextBox_L2
        '
        Me.TextBox_L2.Location = New System.Drawing.Point(70, 26)
        Me.TextBox_L2.Name = "TextBox_L2"
        Me.TextBox_L2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_L2.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_L2.TabIndex = 168
        Me.TextBox_L2.Text = "0.0"
        '
        'TextBox_L1
        '
        Me.TextBox_L1.Location = New System.Drawing.Point(70, 5)
        Me.TextBox_L1.Name = "TextBox_L1"
        Me.TextBox_L1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_L1.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_L1.TabIndex = 167
        Me.TextBox_L1.Text = "0.0"
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(-1, 1)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(103, 21)
        Me.Label36.TabIndex = 165
        Me.Label36.Text = "Definition mode"
        '
        'Button_L2
        '
        Me.Button_L2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_L2.Location = New System.Drawing.Point(5, 78)
        Me.Button_L2.Name = "Button_L2"
        Me.Button_L2.Size = New System.Drawing.Size(57, 22)
        Me.Button_L2.TabIndex = 208
        Me.Button_L2.Text = "sub.dat"
        Me.Button_L2.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(-1, 47)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(85, 16)
        Me.Label34.TabIndex = 178
        Me.Label34.Text = "Structure type"
        '
        'ListBox_L4
        '
        Me.ListBox_L4.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox_L4.FormattingEnabled = True
        Me.ListBox_L4.HorizontalScrollbar = True
        Me.ListBox_L4.ItemHeight = 12
        Me.ListBox_L4.Items.AddRange(New Object() {"0 : Nothing", "1 : Rectangular", "2 : Elliptic", "3 : Hexagon top/bottom", "4 : Hexagon left/right", "5 : Diamond", "6 : Triangular 1st-quadrant", "7 : Triangular 2nd-quadrant", "8 : Triangular 3rd-quadrant", "9 : Triangular 4th-quadrant"})
        Me.ListBox_L4.Location = New System.Drawing.Point(3, 80)
        Me.ListBox_L4.Name = "ListBox_L4"
        Me.ListBox_L4.Size = New System.Drawing.Size(116, 100)
        Me.ListBox_L4.TabIndex = 179
        '
        'HScrolledListBox_L
        '
        Me.HScrolledListBox_L.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.HScrolledListBox_L.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HScrolledListBox_L.FormattingEnabled = True
        Me.HScrolledListBox_L.HorizontalExtent = 624
        Me.HScrolledListBox_L.HorizontalScrollbar = True
        Me.HScrolledListBox_L.ItemHeight = 12
        Me.HScrolledListBox_L.Location = New System.Drawing.Point(293, 23)
        Me.HScrolledListBox_L.Name = "HScrolledListBox_L"
        Me.HScrolledListBox_L.ScrollAlwaysVisible = True
        Me.HScrolledListBox_L.Size = New System.Drawing.Size(228, 172)
        Me.HScrolledListBox_L.TabIndex = 187
        '
        'Panel_Ld
        '
        Me.Panel_Ld.Controls.Add(Me.HScrolledListBox_Ld)
        Me.Panel_Ld.Location = New System.Drawing.Point(293, 9)
        Me.Panel_Ld.Name = "Panel_Ld"
        Me.Panel_Ld.Size = New System.Drawing.Size(227, 25)
        Me.Panel_Ld.TabIndex = 190
        '
        'HScrolledListBox_Ld
        '
        Me.HScrolledListBox_Ld.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.HScrolledListBox_Ld.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HScrolledListBox_Ld.FormattingEnabled = True
        Me.HScrolledListBox_Ld.HorizontalScrollbar = True
        Me.HScrolledListBox_Ld.ItemHeight = 12
        Me.HScrolledListBox_Ld.Items.AddRange(New Object() {"* kr         * kd   kt      ps(deg)   px(um)    py(um)    wx(um)    wy(um)    sx(um)    sy(um)    xp"})
        Me.HScrolledListBox_Ld.Location = New System.Drawing.Point(0, 0)
        Me.HScrolledListBox_Ld.Name = "HScrolledListBox_Ld"
        Me.HScrolledListBox_Ld.Size = New System.Drawing.Size(700, 28)
        Me.HScrolledListBox_Ld.TabIndex = 196
        '
        'Add_L1
        '
        Me.Add_L1.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Add_L1.ForeColor = System.Drawing.Color.Red
        Me.Add_L1.Location = New System.Drawing.Point(267, 90)
        Me.Add_L1.Name = "Add_L1"
        Me.Add_L1.Size = New System.Drawing.Size(26, 24)
        Me.Add_L1.TabIndex = 10
        Me.Add_L1.Text = ";"
        Me.Add_L1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Add_L1.UseVisualStyleBackColor = True
        '
        'Add_L2
        '
        Me.Add_L2.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Add_L2.ForeColor = System.Drawing.Color.Red
        Me.Add_L2.Location = New System.Drawing.Point(267, 114)
        Me.Add_L2.Name = "Add_L2"
        Me.Add_L2.Size = New System.Drawing.Size(26, 24)
        Me.Add_L2.TabIndex = 193
        Me.Add_L2.Text = "9"
        Me.Add_L2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Add_L2.UseVisualStyleBackColor = True
        '
        'Cancel_L
        '
        Me.Cancel_L.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Cancel_L.ForeColor = System.Drawing.Color.Red
        Me.Cancel_L.Location = New System.Drawing.Point(267, 66)
        Me.Cancel_L.Name = "Cancel_L"
        Me.Cancel_L.Size = New System.Drawing.Size(26, 24)
        Me.Cancel_L.TabIndex = 185
        Me.Cancel_L.Text = "N"
        Me.Cancel_L.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cancel_L.UseVisualStyleBackColor = True
        '
        'Up_L
        '
        Me.Up_L.Font = New System.Drawing.Font("Wingdings 3", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Up_L.Location = New System.Drawing.Point(267, 65)
        Me.Up_L.Name = "Up_L"
        Me.Up_L.Size = New System.Drawing.Size(26, 24)
        Me.Up_L.TabIndex = 7
        Me.Up_L.Text = "p"
        Me.Up_L.UseVisualStyleBackColor = True
        '
        'Down_L
        '
        Me.Down_L.Font = New System.Drawing.Font("Wingdings 3", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Down_L.Location = New System.Drawing.Point(267, 89)
        Me.Down_L.Name = "Down_L"
        Me.Down_L.Size = New System.Drawing.Size(25, 24)
        Me.Down_L.TabIndex = 8
        Me.Down_L.Text = "q"
        Me.Down_L.UseVisualStyleBackColor = True
        '
        'Rm_L
        '
        Me.Rm_L.Font = New System.Drawing.Font("Webdings", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Rm_L.Location = New System.Drawing.Point(267, 113)
        Me.Rm_L.Name = "Rm_L"
        Me.Rm_L.Size = New System.Drawing.Size(25, 26)
        Me.Rm_L.TabIndex = 12
        Me.Rm_L.Text = "r"
        Me.Rm_L.UseVisualStyleBackColor = True
        '
        'Add_L0
        '
        Me.Add_L0.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Add_L0.ForeColor = System.Drawing.Color.Red
        Me.Add_L0.Location = New System.Drawing.Point(267, 42)
        Me.Add_L0.Name = "Add_L0"
        Me.Add_L0.Size = New System.Drawing.Size(26, 24)
        Me.Add_L0.TabIndex = 182
        Me.Add_L0.Text = "g"
        Me.Add_L0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Add_L0.UseVisualStyleBackColor = True
        '
        'Edit_L
        '
        Me.Edit_L.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Edit_L.ForeColor = System.Drawing.Color.Red
        Me.Edit_L.Location = New System.Drawing.Point(267, 42)
        Me.Edit_L.Name = "Edit_L"
        Me.Edit_L.Size = New System.Drawing.Size(26, 24)
        Me.Edit_L.TabIndex = 195
        Me.Edit_L.Text = "f"
        Me.Edit_L.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Green
        Me.Label23.Location = New System.Drawing.Point(171, 740)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(127, 15)
        Me.Label23.TabIndex = 176
        Me.Label23.Text = "Restriction setting (kr)"
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.NumericUpDown_xy)
        Me.Panel13.Controls.Add(Me.RadioButton_yz)
        Me.Panel13.Controls.Add(Me.RadioButton_xz)
        Me.Panel13.Controls.Add(Me.RadioButton_xy)
        Me.Panel13.Location = New System.Drawing.Point(95, 38)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(173, 30)
        Me.Panel13.TabIndex = 181
        '
        'NumericUpDown_xy
        '
        Me.NumericUpDown_xy.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericUpDown_xy.Location = New System.Drawing.Point(125, 5)
        Me.NumericUpDown_xy.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown_xy.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown_xy.Name = "NumericUpDown_xy"
        Me.NumericUpDown_xy.Size = New System.Drawing.Size(43, 20)
        Me.NumericUpDown_xy.TabIndex = 3
        Me.NumericUpDown_xy.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'RadioButton_yz
        '
        Me.RadioButton_yz.AutoSize = True
        Me.RadioButton_yz.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton_yz.Location = New System.Drawing.Point(46, 3)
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
        Me.RadioButton_xz.Location = New System.Drawing.Point(6, 3)
        Me.RadioButton_xz.Name = "RadioButton_xz"
        Me.RadioButton_xz.Size = New System.Drawing.Size(40, 21)
        Me.RadioButton_xz.TabIndex = 1
        Me.RadioButton_xz.TabStop = True
        Me.RadioButton_xz.Text = "xz"
        Me.RadioButton_xz.UseVisualStyleBackColor = True
        '
        'RadioButton_xy
        '
        Me.RadioButton_xy.AutoSize = True
        Me.RadioButton_xy.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton_xy.Location = New System.Drawing.Point(85, 3)
        Me.RadioButton_xy.Name = "RadioButton_xy"
        Me.RadioButton_xy.Size = New System.Drawing.Size(41, 21)
        Me.RadioButton_xy.TabIndex = 0
        Me.RadioButton_xy.Text = "xy"
        Me.RadioButton_xy.UseVisualStyleBackColor = True
        '
        'Button_next
        '
        Me.Button_next.BackColor = System.Drawing.SystemColors.Control
        Me.Button_next.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_next.Location = New System.Drawing.Point(373, 33)
        Me.Button_next.Name = "Button_next"
        Me.Button_next.Size = New System.Drawing.Size(65, 30)
        Me.Button_next.TabIndex = 1394
        Me.Button_next.Text = "Next"
        Me.Button_next.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Save
        '
        Me.Save.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Save.Location = New System.Drawing.Point(210, 2)
        Me.Save.Name = "Save"
        Me.Save.Size = New System.Drawing.Size(52, 30)
        Me.Save.TabIndex = 1397
        Me.Save.Text = "Save"
        Me.Save.UseVisualStyleBackColor = True
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Controls.Add(Me.Label38)
        Me.Panel14.Controls.Add(Me.Label_a3a)
        Me.Panel14.Controls.Add(Me.Label40)
        Me.Panel14.Controls.Add(Me.Label_a3)
        Me.Panel14.Controls.Add(Me.Label61)
        Me.Panel14.Controls.Add(Me.Label62)
        Me.Panel14.Controls.Add(Me.Label63)
        Me.Panel14.Controls.Add(Me.Label64)
        Me.Panel14.Controls.Add(Me.Label65)
        Me.Panel14.Controls.Add(Me.Label66)
        Me.Panel14.Controls.Add(Me.TextBox_A4)
        Me.Panel14.Controls.Add(Me.TextBox_A1)
        Me.Panel14.Controls.Add(Me.Label67)
        Me.Panel14.Controls.Add(Me.Label68)
        Me.Panel14.Controls.Add(Me.TextBox_A3)
        Me.Panel14.Controls.Add(Me.TextBox_A2)
        Me.Panel14.Location = New System.Drawing.Point(3, 82)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(106, 180)
        Me.Panel14.TabIndex = 1398
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label38.Location = New System.Drawing.Point(7, 151)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(19, 15)
        Me.Label38.TabIndex = 221
        Me.Label38.Text = "dz"
        '
        'Label_a3a
        '
        Me.Label_a3a.AutoSize = True
        Me.Label_a3a.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_a3a.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label_a3a.Location = New System.Drawing.Point(7, 108)
        Me.Label_a3a.Name = "Label_a3a"
        Me.Label_a3a.Size = New System.Drawing.Size(25, 15)
        Me.Label_a3a.TabIndex = 220
        Me.Label_a3a.Text = "dxy"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(2, 8)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(46, 15)
        Me.Label40.TabIndex = 294
        Me.Label40.Text = "x-width"
        '
        'Label_a3
        '
        Me.Label_a3.AutoSize = True
        Me.Label_a3.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_a3.Location = New System.Drawing.Point(2, 88)
        Me.Label_a3.Name = "Label_a3"
        Me.Label_a3.Size = New System.Drawing.Size(91, 15)
        Me.Label_a3.TabIndex = 295
        Me.Label_a3.Text = "x,y-grid interval"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label61.Location = New System.Drawing.Point(7, 66)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(27, 15)
        Me.Label61.TabIndex = 219
        Me.Label61.Text = "wdy"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label62.Location = New System.Drawing.Point(7, 27)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(27, 15)
        Me.Label62.TabIndex = 218
        Me.Label62.Text = "wdx"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(76, 67)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(24, 15)
        Me.Label63.TabIndex = 217
        Me.Label63.Text = "μm"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(2, 131)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(82, 15)
        Me.Label64.TabIndex = 289
        Me.Label64.Text = "z-grid interval"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(76, 151)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(24, 15)
        Me.Label65.TabIndex = 216
        Me.Label65.Text = "μm"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(2, 48)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(46, 15)
        Me.Label66.TabIndex = 288
        Me.Label66.Text = "y-width"
        '
        'TextBox_A4
        '
        Me.TextBox_A4.Location = New System.Drawing.Point(38, 149)
        Me.TextBox_A4.Name = "TextBox_A4"
        Me.TextBox_A4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_A4.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_A4.TabIndex = 215
        Me.TextBox_A4.Text = "0.02"
        '
        'TextBox_A1
        '
        Me.TextBox_A1.Location = New System.Drawing.Point(38, 26)
        Me.TextBox_A1.Name = "TextBox_A1"
        Me.TextBox_A1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_A1.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_A1.TabIndex = 200
        Me.TextBox_A1.Text = "10.0"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(76, 28)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(24, 15)
        Me.Label67.TabIndex = 201
        Me.Label67.Text = "μm"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(77, 108)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(24, 15)
        Me.Label68.TabIndex = 213
        Me.Label68.Text = "μm"
        '
        'TextBox_A3
        '
        Me.TextBox_A3.Location = New System.Drawing.Point(38, 107)
        Me.TextBox_A3.Name = "TextBox_A3"
        Me.TextBox_A3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_A3.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_A3.TabIndex = 212
        Me.TextBox_A3.Text = "0.02"
        '
        'TextBox_A2
        '
        Me.TextBox_A2.Location = New System.Drawing.Point(38, 65)
        Me.TextBox_A2.Name = "TextBox_A2"
        Me.TextBox_A2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_A2.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_A2.TabIndex = 209
        Me.TextBox_A2.Text = "0.0"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(10, 73)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(94, 15)
        Me.Label70.TabIndex = 1399
        Me.Label70.Text = "Analysis domain"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(15, 267)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 15)
        Me.Label5.TabIndex = 1400
        Me.Label5.Text = "Shift condition "
        '
        'Panel15
        '
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Controls.Add(Me.Label24)
        Me.Panel15.Controls.Add(Me.Label33)
        Me.Panel15.Controls.Add(Me.Label35)
        Me.Panel15.Controls.Add(Me.Label37)
        Me.Panel15.Controls.Add(Me.Label58)
        Me.Panel15.Controls.Add(Me.Label59)
        Me.Panel15.Controls.Add(Me.Label60)
        Me.Panel15.Controls.Add(Me.Label69)
        Me.Panel15.Controls.Add(Me.Label71)
        Me.Panel15.Controls.Add(Me.Label72)
        Me.Panel15.Controls.Add(Me.Label73)
        Me.Panel15.Controls.Add(Me.Label74)
        Me.Panel15.Controls.Add(Me.TextBox_S4)
        Me.Panel15.Controls.Add(Me.TextBox_S1)
        Me.Panel15.Controls.Add(Me.Label75)
        Me.Panel15.Controls.Add(Me.Label76)
        Me.Panel15.Controls.Add(Me.TextBox_S3)
        Me.Panel15.Controls.Add(Me.TextBox_S2)
        Me.Panel15.Location = New System.Drawing.Point(3, 274)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(106, 198)
        Me.Panel15.TabIndex = 1404
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(2, 98)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(103, 15)
        Me.Label24.TabIndex = 266
        Me.Label24.Text = "Cross section view"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(2, 9)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(98, 15)
        Me.Label33.TabIndex = 265
        Me.Label33.Text = "Overall structure"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(2, 152)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(41, 15)
        Me.Label35.TabIndex = 264
        Me.Label35.Text = "y-shift"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(11, 168)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(23, 15)
        Me.Label37.TabIndex = 241
        Me.Label37.Text = "csy"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label58.Location = New System.Drawing.Point(11, 132)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(23, 15)
        Me.Label58.TabIndex = 240
        Me.Label58.Text = "csx"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(2, 116)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(41, 15)
        Me.Label59.TabIndex = 258
        Me.Label59.Text = "x-shift"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label60.Location = New System.Drawing.Point(11, 78)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(22, 15)
        Me.Label60.TabIndex = 239
        Me.Label60.Text = "sty"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(2, 27)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(41, 15)
        Me.Label69.TabIndex = 254
        Me.Label69.Text = "x-shift"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(2, 62)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(41, 15)
        Me.Label71.TabIndex = 253
        Me.Label71.Text = "y-shift"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label72.Location = New System.Drawing.Point(11, 43)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(22, 15)
        Me.Label72.TabIndex = 238
        Me.Label72.Text = "stx"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(78, 79)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(24, 15)
        Me.Label73.TabIndex = 229
        Me.Label73.Text = "μm"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(78, 171)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(24, 15)
        Me.Label74.TabIndex = 228
        Me.Label74.Text = "μm"
        '
        'TextBox_S4
        '
        Me.TextBox_S4.Location = New System.Drawing.Point(39, 169)
        Me.TextBox_S4.Name = "TextBox_S4"
        Me.TextBox_S4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_S4.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_S4.TabIndex = 227
        Me.TextBox_S4.Text = "0.0"
        '
        'TextBox_S1
        '
        Me.TextBox_S1.Location = New System.Drawing.Point(38, 43)
        Me.TextBox_S1.Name = "TextBox_S1"
        Me.TextBox_S1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_S1.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_S1.TabIndex = 219
        Me.TextBox_S1.Text = "0.50"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(78, 45)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(24, 15)
        Me.Label75.TabIndex = 220
        Me.Label75.Text = "μm"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(78, 134)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(24, 15)
        Me.Label76.TabIndex = 225
        Me.Label76.Text = "μm"
        '
        'TextBox_S3
        '
        Me.TextBox_S3.Location = New System.Drawing.Point(39, 132)
        Me.TextBox_S3.Name = "TextBox_S3"
        Me.TextBox_S3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_S3.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_S3.TabIndex = 224
        Me.TextBox_S3.Text = "0.0"
        '
        'TextBox_S2
        '
        Me.TextBox_S2.Location = New System.Drawing.Point(38, 77)
        Me.TextBox_S2.Name = "TextBox_S2"
        Me.TextBox_S2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox_S2.Size = New System.Drawing.Size(40, 19)
        Me.TextBox_S2.TabIndex = 222
        Me.TextBox_S2.Text = "0.0"
        '
        'Transfer
        '
        Me.Transfer.BackColor = System.Drawing.SystemColors.Control
        Me.Transfer.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Transfer.Location = New System.Drawing.Point(368, 2)
        Me.Transfer.Name = "Transfer"
        Me.Transfer.Size = New System.Drawing.Size(71, 30)
        Me.Transfer.TabIndex = 1405
        Me.Transfer.Text = "Transfer"
        Me.Transfer.UseVisualStyleBackColor = False
        '
        'Panel16
        '
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Controls.Add(Me.RadioButton_J)
        Me.Panel16.Controls.Add(Me.RadioButton_E)
        Me.Panel16.Location = New System.Drawing.Point(271, 38)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(100, 30)
        Me.Panel16.TabIndex = 1406
        '
        'RadioButton_J
        '
        Me.RadioButton_J.AutoSize = True
        Me.RadioButton_J.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton_J.Location = New System.Drawing.Point(51, 5)
        Me.RadioButton_J.Name = "RadioButton_J"
        Me.RadioButton_J.Size = New System.Drawing.Size(45, 19)
        Me.RadioButton_J.TabIndex = 11
        Me.RadioButton_J.TabStop = True
        Me.RadioButton_J.Text = "Jpn"
        Me.RadioButton_J.UseVisualStyleBackColor = True
        '
        'RadioButton_E
        '
        Me.RadioButton_E.AutoSize = True
        Me.RadioButton_E.Checked = True
        Me.RadioButton_E.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton_E.Location = New System.Drawing.Point(4, 5)
        Me.RadioButton_E.Name = "RadioButton_E"
        Me.RadioButton_E.Size = New System.Drawing.Size(46, 19)
        Me.RadioButton_E.TabIndex = 10
        Me.RadioButton_E.TabStop = True
        Me.RadioButton_E.Text = "Eng"
        Me.RadioButton_E.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 15
        Me.ListBox1.Items.AddRange(New Object() {"Wsf (FDTD)", "Wsr (RCWA)", "Wsb (BPM)"})
        Me.ListBox1.Location = New System.Drawing.Point(440, 29)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(84, 49)
        Me.ListBox1.TabIndex = 1407
        '
        'ListBox_Bd
        '
        Me.ListBox_Bd.FormattingEnabled = True
        Me.ListBox_Bd.ItemHeight = 12
        Me.ListBox_Bd.Location = New System.Drawing.Point(105, 951)
        Me.ListBox_Bd.Name = "ListBox_Bd"
        Me.ListBox_Bd.Size = New System.Drawing.Size(69, 64)
        Me.ListBox_Bd.TabIndex = 1408
        '
        'ListBox_Fd
        '
        Me.ListBox_Fd.FormattingEnabled = True
        Me.ListBox_Fd.ItemHeight = 12
        Me.ListBox_Fd.Location = New System.Drawing.Point(180, 952)
        Me.ListBox_Fd.Name = "ListBox_Fd"
        Me.ListBox_Fd.Size = New System.Drawing.Size(65, 64)
        Me.ListBox_Fd.TabIndex = 1409
        '
        'Clear
        '
        Me.Clear.BackColor = System.Drawing.SystemColors.Control
        Me.Clear.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Clear.Location = New System.Drawing.Point(158, 2)
        Me.Clear.Name = "Clear"
        Me.Clear.Size = New System.Drawing.Size(52, 30)
        Me.Clear.TabIndex = 1411
        Me.Clear.Text = "Clear"
        Me.Clear.UseVisualStyleBackColor = False
        '
        'ListBox2
        '
        Me.ListBox2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 15
        Me.ListBox2.Items.AddRange(New Object() {"wsems.dat", "nk.dat", "sub.dat", "m_xy.out", "m_xz.out", "m_yz.out", "m_z045.out", "m_z135.out", "n_xy.out", "n_xz.out", "n_yz.out", "n_z045.out", "n_z135.out", "k_xy.out", "k_xz.out", "k_yz.out", "k_z045.out", "k_z135.out", "pdf"})
        Me.ListBox2.Location = New System.Drawing.Point(8, 35)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(84, 34)
        Me.ListBox2.TabIndex = 1412
        '
        'Command13
        '
        Me.Command13.Image = My.Resources.Resources.new_pro32
        Me.Command13.Location = New System.Drawing.Point(1070, 3)
        Me.Command13.Name = "Command13"
        Me.Command13.Size = New System.Drawing.Size(36, 24)
        Me.Command13.TabIndex = 1393
        Me.Command13.UseVisualStyleBackColor = True
        '
        'TextBox_trns
        '
        Me.TextBox_trns.BackColor = System.Drawing.SystemColors.Menu
        Me.TextBox_trns.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_trns.Location = New System.Drawing.Point(440, 3)
        Me.TextBox_trns.Name = "TextBox_trns"
        Me.TextBox_trns.Size = New System.Drawing.Size(84, 22)
        Me.TextBox_trns.TabIndex = 1413
        Me.TextBox_trns.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(61, 7)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(45, 22)
        Me.TextBox1.TabIndex = 1416
        Me.TextBox1.Text = "0 s"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox3.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.Location = New System.Drawing.Point(376, 62)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(62, 19)
        Me.CheckBox3.TabIndex = 1417
        Me.CheckBox3.Text = "aligned"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'Undo
        '
        Me.Undo.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Undo.Location = New System.Drawing.Point(315, 2)
        Me.Undo.Name = "Undo"
        Me.Undo.Size = New System.Drawing.Size(54, 30)
        Me.Undo.TabIndex = 1418
        Me.Undo.Text = "Undo"
        Me.Undo.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(527, 950)
        Me.Controls.Add(Me.Undo)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.TextBox_trns)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.Open)
        Me.Controls.Add(Me.Save)
        Me.Controls.Add(Me.Clear)
        Me.Controls.Add(Me.ListBox_Fd)
        Me.Controls.Add(Me.ListBox_Bd)
        Me.Controls.Add(Me.Panel16)
        Me.Controls.Add(Me.Transfer)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Panel15)
        Me.Controls.Add(Me.Label70)
        Me.Controls.Add(Me.Panel14)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Button_next)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.Command13)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Button_draw)
        Me.Controls.Add(Me.Button_exit)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel9)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "Wsems / Structure setting"
        Me.Panel_M1.ResumeLayout(False)
        Me.Panel_M1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel_Md.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel_B1.ResumeLayout(False)
        Me.Panel_B1.PerformLayout()
        CType(Me.NumericUpDown_B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_Bp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Bd.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel_F1.ResumeLayout(False)
        Me.Panel_F1.PerformLayout()
        CType(Me.NumericUpDown_F, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel_Fd.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel_L1.ResumeLayout(False)
        Me.Panel_L1.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel_Ld.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        CType(Me.NumericUpDown_xy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
