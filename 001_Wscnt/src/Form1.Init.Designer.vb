Partial Public Class Form1

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DriveListBox1 = New Microsoft.VisualBasic.Compatibility.VB6.DriveListBox()
        Me.DirListBox1 = New Microsoft.VisualBasic.Compatibility.VB6.DirListBox()
        Me.FileListBox1 = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.RadioButton_a = New System.Windows.Forms.RadioButton()
        Me.TextBox_a = New System.Windows.Forms.TextBox()
        Me.RadioButton_b = New System.Windows.Forms.RadioButton()
        Me.TextBox_b = New System.Windows.Forms.TextBox()
        Me.RadioButton_c = New System.Windows.Forms.RadioButton()
        Me.TextBox_c = New System.Windows.Forms.TextBox()
        Me.RadioButton_d = New System.Windows.Forms.RadioButton()
        Me.TextBox_d = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button_exit = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.RadioButton_J = New System.Windows.Forms.RadioButton()
        Me.RadioButton_E = New System.Windows.Forms.RadioButton()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.ComboBoxF = New System.Windows.Forms.ComboBox()
        Me.ComboBoxS = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.NumericUpDown_L = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.NumericUpDown_N = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NumericUpDown_N2 = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox_ax = New System.Windows.Forms.TextBox()
        Me.TextBox_ay = New System.Windows.Forms.TextBox()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox_wx = New System.Windows.Forms.TextBox()
        Me.TextBox_wy = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox_1 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label1a = New System.Windows.Forms.Label()
        Me.TextBox1a = New System.Windows.Forms.TextBox()
        Me.Button9a = New System.Windows.Forms.Button()
        Me.Button1a = New System.Windows.Forms.Button()
        Me.TextBox4a = New System.Windows.Forms.TextBox()
        Me.CheckBox6a = New System.Windows.Forms.CheckBox()
        Me.TextBox6a = New System.Windows.Forms.TextBox()
        Me.Button10a = New System.Windows.Forms.Button()
        Me.Button3a = New System.Windows.Forms.Button()
        Me.CheckBox5a = New System.Windows.Forms.CheckBox()
        Me.TextBox7a = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox_xa = New System.Windows.Forms.TextBox()
        Me.CheckBox4xa = New System.Windows.Forms.CheckBox()
        Me.TextBox_dxa = New System.Windows.Forms.TextBox()
        Me.TextBox_sxa = New System.Windows.Forms.TextBox()
        Me.NumericUpDown_xa = New System.Windows.Forms.NumericUpDown()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox_ya = New System.Windows.Forms.TextBox()
        Me.CheckBox4ya = New System.Windows.Forms.CheckBox()
        Me.TextBox_dya = New System.Windows.Forms.TextBox()
        Me.TextBox_sya = New System.Windows.Forms.TextBox()
        Me.NumericUpDown_ya = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox2a = New System.Windows.Forms.ComboBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label1b = New System.Windows.Forms.Label()
        Me.TextBox1b = New System.Windows.Forms.TextBox()
        Me.Button9b = New System.Windows.Forms.Button()
        Me.Button1b = New System.Windows.Forms.Button()
        Me.TextBox4b = New System.Windows.Forms.TextBox()
        Me.CheckBox6b = New System.Windows.Forms.CheckBox()
        Me.TextBox6b = New System.Windows.Forms.TextBox()
        Me.Button10b = New System.Windows.Forms.Button()
        Me.Button3b = New System.Windows.Forms.Button()
        Me.CheckBox5b = New System.Windows.Forms.CheckBox()
        Me.TextBox7b = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextBox_xb = New System.Windows.Forms.TextBox()
        Me.CheckBox4xb = New System.Windows.Forms.CheckBox()
        Me.TextBox_dxb = New System.Windows.Forms.TextBox()
        Me.TextBox_sxb = New System.Windows.Forms.TextBox()
        Me.NumericUpDown_xb = New System.Windows.Forms.NumericUpDown()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBox_yb = New System.Windows.Forms.TextBox()
        Me.CheckBox4yb = New System.Windows.Forms.CheckBox()
        Me.TextBox_dyb = New System.Windows.Forms.TextBox()
        Me.TextBox_syb = New System.Windows.Forms.TextBox()
        Me.NumericUpDown_yb = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox2b = New System.Windows.Forms.ComboBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label1c = New System.Windows.Forms.Label()
        Me.TextBox1c = New System.Windows.Forms.TextBox()
        Me.Button9c = New System.Windows.Forms.Button()
        Me.Button1c = New System.Windows.Forms.Button()
        Me.TextBox4c = New System.Windows.Forms.TextBox()
        Me.CheckBox6c = New System.Windows.Forms.CheckBox()
        Me.TextBox6c = New System.Windows.Forms.TextBox()
        Me.Button10c = New System.Windows.Forms.Button()
        Me.Button3c = New System.Windows.Forms.Button()
        Me.CheckBox5c = New System.Windows.Forms.CheckBox()
        Me.TextBox7c = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBox_xc = New System.Windows.Forms.TextBox()
        Me.CheckBox4xc = New System.Windows.Forms.CheckBox()
        Me.TextBox_dxc = New System.Windows.Forms.TextBox()
        Me.TextBox_sxc = New System.Windows.Forms.TextBox()
        Me.NumericUpDown_xc = New System.Windows.Forms.NumericUpDown()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox_yc = New System.Windows.Forms.TextBox()
        Me.CheckBox4yc = New System.Windows.Forms.CheckBox()
        Me.TextBox_dyc = New System.Windows.Forms.TextBox()
        Me.TextBox_syc = New System.Windows.Forms.TextBox()
        Me.NumericUpDown_yc = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox2c = New System.Windows.Forms.ComboBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button_draw = New System.Windows.Forms.Button()
        Me.Button8a = New System.Windows.Forms.Button()
        Me.Button8b = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Button_stop = New System.Windows.Forms.Button()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1e = New System.Windows.Forms.CheckBox()
        Me.CheckBox1f = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.NumericUpDown9 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox1c = New System.Windows.Forms.CheckBox()
        Me.CheckBox1d = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.CheckBox1a = New System.Windows.Forms.CheckBox()
        Me.CheckBox1b = New System.Windows.Forms.CheckBox()
        Me.CheckBox1g = New System.Windows.Forms.CheckBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.PictureBox6a = New System.Windows.Forms.PictureBox()
        Me.PictureBox6b = New System.Windows.Forms.PictureBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.PictureBox1a = New System.Windows.Forms.PictureBox()
        Me.PictureBox1b = New System.Windows.Forms.PictureBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.PictureBox2a = New System.Windows.Forms.PictureBox()
        Me.PictureBox2b = New System.Windows.Forms.PictureBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.PictureBox3a = New System.Windows.Forms.PictureBox()
        Me.PictureBox3b = New System.Windows.Forms.PictureBox()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.PictureBox4a = New System.Windows.Forms.PictureBox()
        Me.PictureBox4b = New System.Windows.Forms.PictureBox()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.PictureBox5a = New System.Windows.Forms.PictureBox()
        Me.PictureBox5b = New System.Windows.Forms.PictureBox()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.PictureBox7a = New System.Windows.Forms.PictureBox()
        Me.PictureBox7b = New System.Windows.Forms.PictureBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox1_a = New System.Windows.Forms.TextBox()
        Me.HScrollBar1a = New System.Windows.Forms.HScrollBar()
        Me.TextBox2_a = New System.Windows.Forms.TextBox()
        Me.CheckBox4a = New System.Windows.Forms.CheckBox()
        Me.TextBox0_a = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox1_b = New System.Windows.Forms.TextBox()
        Me.HScrollBar1b = New System.Windows.Forms.HScrollBar()
        Me.TextBox2_b = New System.Windows.Forms.TextBox()
        Me.CheckBox4b = New System.Windows.Forms.CheckBox()
        Me.TextBox0_b = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar()
        Me.BirdEye = New System.Windows.Forms.CheckBox()
        Me.NumericUpDown7 = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.NumericUpDown8 = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBoxP1 = New System.Windows.Forms.TextBox()
        Me.TextBoxP2 = New System.Windows.Forms.TextBox()
        Me.TextBoxP3 = New System.Windows.Forms.TextBox()
        Me.TextBoxP4 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Panel_P = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.PictureBoxA = New System.Windows.Forms.PictureBox()
        Me.PictureBoxB = New System.Windows.Forms.PictureBox()
        Me.PictureBoxC = New System.Windows.Forms.PictureBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.TextBox_x = New System.Windows.Forms.TextBox()
        Me.TextBox_y = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel_P.SuspendLayout()
        CType(Me.NumericUpDown_L, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_N, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_N2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_xa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_ya, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_xb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_yb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_xc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_yc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DriveListBox1
        '
        Me.DriveListBox1.Location = New System.Drawing.Point(2, 2)
        Me.DriveListBox1.Size = New System.Drawing.Size(190, 21)
        '
        'DirListBox1
        '
        Me.DirListBox1.Location = New System.Drawing.Point(2, 25)
        Me.DirListBox1.Size = New System.Drawing.Size(190, 131)
        '
        'FileListBox1
        '
        Me.FileListBox1.Location = New System.Drawing.Point(2, 158)
        Me.FileListBox1.Size = New System.Drawing.Size(190, 124)
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.RadioButton_a)
        Me.Panel2.Controls.Add(Me.TextBox_a)
        Me.Panel2.Controls.Add(Me.RadioButton_b)
        Me.Panel2.Controls.Add(Me.TextBox_b)
        Me.Panel2.Controls.Add(Me.RadioButton_c)
        Me.Panel2.Controls.Add(Me.TextBox_c)
        Me.Panel2.Controls.Add(Me.RadioButton_d)
        Me.Panel2.Controls.Add(Me.TextBox_d)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(196, 2)
        Me.Panel2.Size = New System.Drawing.Size(200, 92)
        '
        'RadioButton_a
        '
        Me.RadioButton_a.Location = New System.Drawing.Point(3, 5)
        Me.RadioButton_a.Size = New System.Drawing.Size(15, 15)
        '
        'TextBox_a
        '
        Me.TextBox_a.Location = New System.Drawing.Point(22, 2)
        Me.TextBox_a.Size = New System.Drawing.Size(118, 20)
        Me.TextBox_a.Text = "*.out"
        '
        'RadioButton_b
        '
        Me.RadioButton_b.Location = New System.Drawing.Point(3, 27)
        Me.RadioButton_b.Size = New System.Drawing.Size(15, 15)
        '
        'TextBox_b
        '
        Me.TextBox_b.Location = New System.Drawing.Point(22, 24)
        Me.TextBox_b.Size = New System.Drawing.Size(118, 20)
        Me.TextBox_b.Text = "i_*.out"
        '
        'RadioButton_c
        '
        Me.RadioButton_c.Location = New System.Drawing.Point(3, 49)
        Me.RadioButton_c.Size = New System.Drawing.Size(15, 15)
        '
        'TextBox_c
        '
        Me.TextBox_c.Location = New System.Drawing.Point(22, 46)
        Me.TextBox_c.Size = New System.Drawing.Size(118, 20)
        Me.TextBox_c.Text = "m_*.out"
        '
        'RadioButton_d
        '
        Me.RadioButton_d.Location = New System.Drawing.Point(3, 71)
        Me.RadioButton_d.Size = New System.Drawing.Size(15, 15)
        '
        'TextBox_d
        '
        Me.TextBox_d.Location = New System.Drawing.Point(22, 68)
        Me.TextBox_d.Size = New System.Drawing.Size(118, 20)
        Me.TextBox_d.Text = "*.*"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(144, 5)
        Me.Label23.Text = "Pattern"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(144, 24)
        Me.Button2.Size = New System.Drawing.Size(52, 22)
        Me.Button2.Text = "Apply"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Button6)
        Me.Panel4.Controls.Add(Me.Button4)
        Me.Panel4.Controls.Add(Me.Button_exit)
        Me.Panel4.Controls.Add(Me.Button1)
        Me.Panel4.Controls.Add(Me.Button5)
        Me.Panel4.Controls.Add(Me.Button7)
        Me.Panel4.Location = New System.Drawing.Point(196, 96)
        Me.Panel4.Size = New System.Drawing.Size(200, 48)
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(1, 1)
        Me.Button6.Size = New System.Drawing.Size(64, 22)
        Me.Button6.Text = "Load"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(67, 1)
        Me.Button4.Size = New System.Drawing.Size(64, 22)
        Me.Button4.Text = "Editor"
        '
        'Button_exit
        '
        Me.Button_exit.Location = New System.Drawing.Point(133, 1)
        Me.Button_exit.Size = New System.Drawing.Size(64, 22)
        Me.Button_exit.Text = "Exit"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(1, 25)
        Me.Button1.Size = New System.Drawing.Size(64, 22)
        Me.Button1.Text = "Duplicate"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(67, 25)
        Me.Button5.Size = New System.Drawing.Size(64, 22)
        Me.Button5.Text = "Copy"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(133, 25)
        Me.Button7.Size = New System.Drawing.Size(64, 22)
        Me.Button7.Text = "Print"
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.RadioButton_J)
        Me.Panel16.Controls.Add(Me.RadioButton_E)
        Me.Panel16.Location = New System.Drawing.Point(196, 146)
        Me.Panel16.Size = New System.Drawing.Size(200, 24)
        '
        'RadioButton_J
        '
        Me.RadioButton_J.Location = New System.Drawing.Point(4, 3)
        Me.RadioButton_J.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton_J.Text = "日本語"
        '
        'RadioButton_E
        '
        Me.RadioButton_E.Checked = True
        Me.RadioButton_E.Location = New System.Drawing.Point(100, 3)
        Me.RadioButton_E.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton_E.Text = "English"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.ComboBoxF)
        Me.Panel10.Controls.Add(Me.ComboBoxS)
        Me.Panel10.Controls.Add(Me.Label12)
        Me.Panel10.Controls.Add(Me.NumericUpDown_L)
        Me.Panel10.Controls.Add(Me.Label13)
        Me.Panel10.Controls.Add(Me.NumericUpDown_N)
        Me.Panel10.Controls.Add(Me.Label4)
        Me.Panel10.Controls.Add(Me.NumericUpDown_N2)
        Me.Panel10.Controls.Add(Me.Label14)
        Me.Panel10.Controls.Add(Me.TextBox_ax)
        Me.Panel10.Controls.Add(Me.TextBox_ay)
        Me.Panel10.Controls.Add(Me.NumericUpDown1)
        Me.Panel10.Controls.Add(Me.CheckBox4)
        Me.Panel10.Controls.Add(Me.Label15)
        Me.Panel10.Controls.Add(Me.TextBox_wx)
        Me.Panel10.Controls.Add(Me.TextBox_wy)
        Me.Panel10.Controls.Add(Me.Label16)
        Me.Panel10.Controls.Add(Me.TextBox_1)
        Me.Panel10.Controls.Add(Me.Label37)
        Me.Panel10.Controls.Add(Me.NumericUpDown5)
        Me.Panel10.Controls.Add(Me.Label7)
        Me.Panel10.Controls.Add(Me.NumericUpDown4)
        Me.Panel10.Controls.Add(Me.Label8)
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Location = New System.Drawing.Point(196, 171)
        Me.Panel10.Size = New System.Drawing.Size(200, 113)
        '
        'ComboBoxF
        '
        Me.ComboBoxF.Items.AddRange(New Object() {"Times New Roman", "Arial", "Courier New", "ＭＳ 明朝", "ＭＳ ゴシック"})
        Me.ComboBoxF.Location = New System.Drawing.Point(2, 2)
        Me.ComboBoxF.Size = New System.Drawing.Size(112, 21)
        Me.ComboBoxF.Text = "Times New Roman"
        '
        'ComboBoxS
        '
        Me.ComboBoxS.Items.AddRange(New Object() {"Regular", "Bold", "Italic"})
        Me.ComboBoxS.Location = New System.Drawing.Point(116, 2)
        Me.ComboBoxS.Size = New System.Drawing.Size(80, 21)
        Me.ComboBoxS.Text = "Regular"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(1, 29)
        Me.Label12.Text = "Lbl"
        '
        'NumericUpDown_L
        '
        Me.NumericUpDown_L.Location = New System.Drawing.Point(22, 26)
        Me.NumericUpDown_L.Maximum = New Decimal(New Integer() {72, 0, 0, 0})
        Me.NumericUpDown_L.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NumericUpDown_L.Size = New System.Drawing.Size(38, 20)
        Me.NumericUpDown_L.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(64, 29)
        Me.Label13.Text = "Tick"
        '
        'NumericUpDown_N
        '
        Me.NumericUpDown_N.Location = New System.Drawing.Point(92, 26)
        Me.NumericUpDown_N.Maximum = New Decimal(New Integer() {72, 0, 0, 0})
        Me.NumericUpDown_N.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NumericUpDown_N.Size = New System.Drawing.Size(38, 20)
        Me.NumericUpDown_N.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(134, 29)
        Me.Label4.Text = "Mtr"
        '
        'NumericUpDown_N2
        '
        Me.NumericUpDown_N2.Location = New System.Drawing.Point(158, 26)
        Me.NumericUpDown_N2.Maximum = New Decimal(New Integer() {72, 0, 0, 0})
        Me.NumericUpDown_N2.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NumericUpDown_N2.Size = New System.Drawing.Size(38, 20)
        Me.NumericUpDown_N2.Value = New Decimal(New Integer() {9, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(1, 53)
        Me.Label14.Text = "Size"
        '
        'TextBox_ax
        '
        Me.TextBox_ax.Location = New System.Drawing.Point(34, 50)
        Me.TextBox_ax.Size = New System.Drawing.Size(36, 20)
        Me.TextBox_ax.Text = "1.0"
        '
        'TextBox_ay
        '
        Me.TextBox_ay.Location = New System.Drawing.Point(72, 50)
        Me.TextBox_ay.Size = New System.Drawing.Size(36, 20)
        Me.TextBox_ay.Text = "1.0"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown1.Location = New System.Drawing.Point(110, 50)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown1.Size = New System.Drawing.Size(44, 20)
        Me.NumericUpDown1.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(156, 52)
        Me.CheckBox4.Text = "Fit"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(1, 77)
        Me.Label15.Text = "Width"
        '
        'TextBox_wx
        '
        Me.TextBox_wx.Location = New System.Drawing.Point(34, 74)
        Me.TextBox_wx.Size = New System.Drawing.Size(36, 20)
        Me.TextBox_wx.Text = "1.0"
        '
        'TextBox_wy
        '
        Me.TextBox_wy.Location = New System.Drawing.Point(72, 74)
        Me.TextBox_wy.Size = New System.Drawing.Size(36, 20)
        Me.TextBox_wy.Text = "1.0"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(110, 77)
        Me.Label16.Text = "Scale"
        '
        'TextBox_1
        '
        Me.TextBox_1.Location = New System.Drawing.Point(146, 74)
        Me.TextBox_1.ReadOnly = True
        Me.TextBox_1.Size = New System.Drawing.Size(50, 20)
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(1, 95)
        Me.Label37.Text = "Overlay"
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.Location = New System.Drawing.Point(50, 92)
        Me.NumericUpDown5.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDown5.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown5.Size = New System.Drawing.Size(38, 20)
        Me.NumericUpDown5.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(90, 95)
        Me.Label7.Text = "lines"
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Location = New System.Drawing.Point(126, 92)
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown4.Size = New System.Drawing.Size(38, 20)
        Me.NumericUpDown4.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(166, 95)
        Me.Label8.Text = "px"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Controls.Add(Me.Panel8)
        Me.Panel1.Location = New System.Drawing.Point(0, 286)
        Me.Panel1.Size = New System.Drawing.Size(396, 282)
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(20, 2)
        Me.Label18.Text = "Title"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(118, 2)
        Me.Label20.Text = "Mid"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(166, 2)
        Me.Label21.Text = "Step"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(212, 2)
        Me.Label22.Text = "Shift"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(258, 2)
        Me.Label24.Text = "Dec."
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(300, 2)
        Me.Label25.Text = "Coord."
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(356, 2)
        Me.Label26.Text = "Frame"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label1a)
        Me.Panel6.Controls.Add(Me.TextBox1a)
        Me.Panel6.Controls.Add(Me.Button9a)
        Me.Panel6.Controls.Add(Me.Button1a)
        Me.Panel6.Controls.Add(Me.TextBox4a)
        Me.Panel6.Controls.Add(Me.CheckBox6a)
        Me.Panel6.Controls.Add(Me.TextBox6a)
        Me.Panel6.Controls.Add(Me.Button10a)
        Me.Panel6.Controls.Add(Me.Button3a)
        Me.Panel6.Controls.Add(Me.CheckBox5a)
        Me.Panel6.Controls.Add(Me.TextBox7a)
        Me.Panel6.Controls.Add(Me.Label27)
        Me.Panel6.Controls.Add(Me.TextBox_xa)
        Me.Panel6.Controls.Add(Me.CheckBox4xa)
        Me.Panel6.Controls.Add(Me.TextBox_dxa)
        Me.Panel6.Controls.Add(Me.TextBox_sxa)
        Me.Panel6.Controls.Add(Me.NumericUpDown_xa)
        Me.Panel6.Controls.Add(Me.Label28)
        Me.Panel6.Controls.Add(Me.TextBox_ya)
        Me.Panel6.Controls.Add(Me.CheckBox4ya)
        Me.Panel6.Controls.Add(Me.TextBox_dya)
        Me.Panel6.Controls.Add(Me.TextBox_sya)
        Me.Panel6.Controls.Add(Me.NumericUpDown_ya)
        Me.Panel6.Controls.Add(Me.ComboBox2a)
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Location = New System.Drawing.Point(0, 18)
        Me.Panel6.Size = New System.Drawing.Size(396, 88)
        '
        'Label1a
        '
        Me.Label1a.BackColor = System.Drawing.Color.White
        Me.Label1a.Location = New System.Drawing.Point(1, 2)
        Me.Label1a.Size = New System.Drawing.Size(18, 18)
        Me.Label1a.Text = "A"
        Me.Label1a.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox1a
        '
        Me.TextBox1a.Location = New System.Drawing.Point(20, 1)
        Me.TextBox1a.Size = New System.Drawing.Size(268, 20)
        '
        'Button9a
        '
        Me.Button9a.Location = New System.Drawing.Point(289, 0)
        Me.Button9a.Size = New System.Drawing.Size(22, 22)
        Me.Button9a.Text = ">"
        '
        'Button1a
        '
        Me.Button1a.Location = New System.Drawing.Point(312, 0)
        Me.Button1a.Size = New System.Drawing.Size(34, 22)
        Me.Button1a.Text = "Txt"
        '
        'TextBox4a
        '
        Me.TextBox4a.Location = New System.Drawing.Point(360, 1)
        Me.TextBox4a.Size = New System.Drawing.Size(32, 20)
        Me.TextBox4a.Text = "1"
        '
        'CheckBox6a
        '
        Me.CheckBox6a.Location = New System.Drawing.Point(3, 26)
        Me.CheckBox6a.Size = New System.Drawing.Size(15, 15)
        '
        'TextBox6a
        '
        Me.TextBox6a.Location = New System.Drawing.Point(20, 23)
        Me.TextBox6a.Size = New System.Drawing.Size(268, 20)
        '
        'Button10a
        '
        Me.Button10a.Location = New System.Drawing.Point(289, 22)
        Me.Button10a.Size = New System.Drawing.Size(22, 22)
        Me.Button10a.Text = ">"
        '
        'Button3a
        '
        Me.Button3a.Location = New System.Drawing.Point(312, 22)
        Me.Button3a.Size = New System.Drawing.Size(34, 22)
        Me.Button3a.Text = "Txt"
        '
        'CheckBox5a
        '
        Me.CheckBox5a.Location = New System.Drawing.Point(346, 26)
        Me.CheckBox5a.Size = New System.Drawing.Size(15, 15)
        '
        'TextBox7a
        '
        Me.TextBox7a.Location = New System.Drawing.Point(360, 23)
        Me.TextBox7a.Size = New System.Drawing.Size(32, 20)
        Me.TextBox7a.Text = "1"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(4, 49)
        Me.Label27.Text = "x"
        '
        'TextBox_xa
        '
        Me.TextBox_xa.Location = New System.Drawing.Point(20, 46)
        Me.TextBox_xa.Size = New System.Drawing.Size(96, 20)
        Me.TextBox_xa.Text = "x-axis"
        '
        'CheckBox4xa
        '
        Me.CheckBox4xa.Location = New System.Drawing.Point(126, 49)
        Me.CheckBox4xa.Size = New System.Drawing.Size(15, 15)
        '
        'TextBox_dxa
        '
        Me.TextBox_dxa.Location = New System.Drawing.Point(166, 46)
        Me.TextBox_dxa.Size = New System.Drawing.Size(44, 20)
        Me.TextBox_dxa.Text = "1.0"
        '
        'TextBox_sxa
        '
        Me.TextBox_sxa.Location = New System.Drawing.Point(212, 46)
        Me.TextBox_sxa.Size = New System.Drawing.Size(44, 20)
        Me.TextBox_sxa.Text = "0"
        '
        'NumericUpDown_xa
        '
        Me.NumericUpDown_xa.Location = New System.Drawing.Point(258, 46)
        Me.NumericUpDown_xa.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDown_xa.Minimum = New Decimal(New Integer() {3, 0, 0, -2147483648})
        Me.NumericUpDown_xa.Size = New System.Drawing.Size(38, 20)
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(4, 70)
        Me.Label28.Text = "y"
        '
        'TextBox_ya
        '
        Me.TextBox_ya.Location = New System.Drawing.Point(20, 67)
        Me.TextBox_ya.Size = New System.Drawing.Size(96, 20)
        Me.TextBox_ya.Text = "y-axis"
        '
        'CheckBox4ya
        '
        Me.CheckBox4ya.Location = New System.Drawing.Point(126, 70)
        Me.CheckBox4ya.Size = New System.Drawing.Size(15, 15)
        '
        'TextBox_dya
        '
        Me.TextBox_dya.Location = New System.Drawing.Point(166, 67)
        Me.TextBox_dya.Size = New System.Drawing.Size(44, 20)
        Me.TextBox_dya.Text = "1.0"
        '
        'TextBox_sya
        '
        Me.TextBox_sya.Location = New System.Drawing.Point(212, 67)
        Me.TextBox_sya.Size = New System.Drawing.Size(44, 20)
        Me.TextBox_sya.Text = "0"
        '
        'NumericUpDown_ya
        '
        Me.NumericUpDown_ya.Location = New System.Drawing.Point(258, 67)
        Me.NumericUpDown_ya.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDown_ya.Minimum = New Decimal(New Integer() {3, 0, 0, -2147483648})
        Me.NumericUpDown_ya.Size = New System.Drawing.Size(38, 20)
        '
        'ComboBox2a
        '
        Me.ComboBox2a.Items.AddRange(New Object() {"Rect", "Circl"})
        Me.ComboBox2a.Location = New System.Drawing.Point(300, 66)
        Me.ComboBox2a.Size = New System.Drawing.Size(56, 21)
        Me.ComboBox2a.Text = "Rect"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Label1b)
        Me.Panel7.Controls.Add(Me.TextBox1b)
        Me.Panel7.Controls.Add(Me.Button9b)
        Me.Panel7.Controls.Add(Me.Button1b)
        Me.Panel7.Controls.Add(Me.TextBox4b)
        Me.Panel7.Controls.Add(Me.CheckBox6b)
        Me.Panel7.Controls.Add(Me.TextBox6b)
        Me.Panel7.Controls.Add(Me.Button10b)
        Me.Panel7.Controls.Add(Me.Button3b)
        Me.Panel7.Controls.Add(Me.CheckBox5b)
        Me.Panel7.Controls.Add(Me.TextBox7b)
        Me.Panel7.Controls.Add(Me.Label29)
        Me.Panel7.Controls.Add(Me.TextBox_xb)
        Me.Panel7.Controls.Add(Me.CheckBox4xb)
        Me.Panel7.Controls.Add(Me.TextBox_dxb)
        Me.Panel7.Controls.Add(Me.TextBox_sxb)
        Me.Panel7.Controls.Add(Me.NumericUpDown_xb)
        Me.Panel7.Controls.Add(Me.Label30)
        Me.Panel7.Controls.Add(Me.TextBox_yb)
        Me.Panel7.Controls.Add(Me.CheckBox4yb)
        Me.Panel7.Controls.Add(Me.TextBox_dyb)
        Me.Panel7.Controls.Add(Me.TextBox_syb)
        Me.Panel7.Controls.Add(Me.NumericUpDown_yb)
        Me.Panel7.Controls.Add(Me.ComboBox2b)
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Location = New System.Drawing.Point(0, 106)
        Me.Panel7.Size = New System.Drawing.Size(396, 88)
        '
        'Label1b
        '
        Me.Label1b.BackColor = System.Drawing.Color.White
        Me.Label1b.Location = New System.Drawing.Point(1, 2)
        Me.Label1b.Size = New System.Drawing.Size(18, 18)
        Me.Label1b.Text = "B"
        Me.Label1b.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox1b
        '
        Me.TextBox1b.Location = New System.Drawing.Point(20, 1)
        Me.TextBox1b.Size = New System.Drawing.Size(268, 20)
        '
        'Button9b
        '
        Me.Button9b.Location = New System.Drawing.Point(289, 0)
        Me.Button9b.Size = New System.Drawing.Size(22, 22)
        Me.Button9b.Text = ">"
        '
        'Button1b
        '
        Me.Button1b.Location = New System.Drawing.Point(312, 0)
        Me.Button1b.Size = New System.Drawing.Size(34, 22)
        Me.Button1b.Text = "Txt"
        '
        'TextBox4b
        '
        Me.TextBox4b.Location = New System.Drawing.Point(360, 1)
        Me.TextBox4b.Size = New System.Drawing.Size(32, 20)
        Me.TextBox4b.Text = "1"
        '
        'CheckBox6b
        '
        Me.CheckBox6b.Location = New System.Drawing.Point(3, 26)
        Me.CheckBox6b.Size = New System.Drawing.Size(15, 15)
        '
        'TextBox6b
        '
        Me.TextBox6b.Location = New System.Drawing.Point(20, 23)
        Me.TextBox6b.Size = New System.Drawing.Size(268, 20)
        '
        'Button10b
        '
        Me.Button10b.Location = New System.Drawing.Point(289, 22)
        Me.Button10b.Size = New System.Drawing.Size(22, 22)
        Me.Button10b.Text = ">"
        '
        'Button3b
        '
        Me.Button3b.Location = New System.Drawing.Point(312, 22)
        Me.Button3b.Size = New System.Drawing.Size(34, 22)
        Me.Button3b.Text = "Txt"
        '
        'CheckBox5b
        '
        Me.CheckBox5b.Location = New System.Drawing.Point(346, 26)
        Me.CheckBox5b.Size = New System.Drawing.Size(15, 15)
        '
        'TextBox7b
        '
        Me.TextBox7b.Location = New System.Drawing.Point(360, 23)
        Me.TextBox7b.Size = New System.Drawing.Size(32, 20)
        Me.TextBox7b.Text = "1"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(4, 49)
        Me.Label29.Text = "x"
        '
        'TextBox_xb
        '
        Me.TextBox_xb.Location = New System.Drawing.Point(20, 46)
        Me.TextBox_xb.Size = New System.Drawing.Size(96, 20)
        Me.TextBox_xb.Text = "x-axis"
        '
        'CheckBox4xb
        '
        Me.CheckBox4xb.Location = New System.Drawing.Point(126, 49)
        Me.CheckBox4xb.Size = New System.Drawing.Size(15, 15)
        '
        'TextBox_dxb
        '
        Me.TextBox_dxb.Location = New System.Drawing.Point(166, 46)
        Me.TextBox_dxb.Size = New System.Drawing.Size(44, 20)
        Me.TextBox_dxb.Text = "1.0"
        '
        'TextBox_sxb
        '
        Me.TextBox_sxb.Location = New System.Drawing.Point(212, 46)
        Me.TextBox_sxb.Size = New System.Drawing.Size(44, 20)
        Me.TextBox_sxb.Text = "0"
        '
        'NumericUpDown_xb
        '
        Me.NumericUpDown_xb.Location = New System.Drawing.Point(258, 46)
        Me.NumericUpDown_xb.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDown_xb.Minimum = New Decimal(New Integer() {3, 0, 0, -2147483648})
        Me.NumericUpDown_xb.Size = New System.Drawing.Size(38, 20)
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(4, 70)
        Me.Label30.Text = "y"
        '
        'TextBox_yb
        '
        Me.TextBox_yb.Location = New System.Drawing.Point(20, 67)
        Me.TextBox_yb.Size = New System.Drawing.Size(96, 20)
        Me.TextBox_yb.Text = "y-axis"
        '
        'CheckBox4yb
        '
        Me.CheckBox4yb.Location = New System.Drawing.Point(126, 70)
        Me.CheckBox4yb.Size = New System.Drawing.Size(15, 15)
        '
        'TextBox_dyb
        '
        Me.TextBox_dyb.Location = New System.Drawing.Point(166, 67)
        Me.TextBox_dyb.Size = New System.Drawing.Size(44, 20)
        Me.TextBox_dyb.Text = "1.0"
        '
        'TextBox_syb
        '
        Me.TextBox_syb.Location = New System.Drawing.Point(212, 67)
        Me.TextBox_syb.Size = New System.Drawing.Size(44, 20)
        Me.TextBox_syb.Text = "0"
        '
        'NumericUpDown_yb
        '
        Me.NumericUpDown_yb.Location = New System.Drawing.Point(258, 67)
        Me.NumericUpDown_yb.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDown_yb.Minimum = New Decimal(New Integer() {3, 0, 0, -2147483648})
        Me.NumericUpDown_yb.Size = New System.Drawing.Size(38, 20)
        '
        'ComboBox2b
        '
        Me.ComboBox2b.Items.AddRange(New Object() {"Rect", "Circl"})
        Me.ComboBox2b.Location = New System.Drawing.Point(300, 66)
        Me.ComboBox2b.Size = New System.Drawing.Size(56, 21)
        Me.ComboBox2b.Text = "Rect"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Label1c)
        Me.Panel8.Controls.Add(Me.TextBox1c)
        Me.Panel8.Controls.Add(Me.Button9c)
        Me.Panel8.Controls.Add(Me.Button1c)
        Me.Panel8.Controls.Add(Me.TextBox4c)
        Me.Panel8.Controls.Add(Me.CheckBox6c)
        Me.Panel8.Controls.Add(Me.TextBox6c)
        Me.Panel8.Controls.Add(Me.Button10c)
        Me.Panel8.Controls.Add(Me.Button3c)
        Me.Panel8.Controls.Add(Me.CheckBox5c)
        Me.Panel8.Controls.Add(Me.TextBox7c)
        Me.Panel8.Controls.Add(Me.Label31)
        Me.Panel8.Controls.Add(Me.TextBox_xc)
        Me.Panel8.Controls.Add(Me.CheckBox4xc)
        Me.Panel8.Controls.Add(Me.TextBox_dxc)
        Me.Panel8.Controls.Add(Me.TextBox_sxc)
        Me.Panel8.Controls.Add(Me.NumericUpDown_xc)
        Me.Panel8.Controls.Add(Me.Label32)
        Me.Panel8.Controls.Add(Me.TextBox_yc)
        Me.Panel8.Controls.Add(Me.CheckBox4yc)
        Me.Panel8.Controls.Add(Me.TextBox_dyc)
        Me.Panel8.Controls.Add(Me.TextBox_syc)
        Me.Panel8.Controls.Add(Me.NumericUpDown_yc)
        Me.Panel8.Controls.Add(Me.ComboBox2c)
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Location = New System.Drawing.Point(0, 194)
        Me.Panel8.Size = New System.Drawing.Size(396, 88)
        '
        'Label1c
        '
        Me.Label1c.BackColor = System.Drawing.Color.White
        Me.Label1c.Location = New System.Drawing.Point(1, 2)
        Me.Label1c.Size = New System.Drawing.Size(18, 18)
        Me.Label1c.Text = "C"
        Me.Label1c.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox1c
        '
        Me.TextBox1c.Location = New System.Drawing.Point(20, 1)
        Me.TextBox1c.Size = New System.Drawing.Size(268, 20)
        '
        'Button9c
        '
        Me.Button9c.Location = New System.Drawing.Point(289, 0)
        Me.Button9c.Size = New System.Drawing.Size(22, 22)
        Me.Button9c.Text = ">"
        '
        'Button1c
        '
        Me.Button1c.Location = New System.Drawing.Point(312, 0)
        Me.Button1c.Size = New System.Drawing.Size(34, 22)
        Me.Button1c.Text = "Txt"
        '
        'TextBox4c
        '
        Me.TextBox4c.Location = New System.Drawing.Point(360, 1)
        Me.TextBox4c.Size = New System.Drawing.Size(32, 20)
        Me.TextBox4c.Text = "1"
        '
        'CheckBox6c
        '
        Me.CheckBox6c.Location = New System.Drawing.Point(3, 26)
        Me.CheckBox6c.Size = New System.Drawing.Size(15, 15)
        '
        'TextBox6c
        '
        Me.TextBox6c.Location = New System.Drawing.Point(20, 23)
        Me.TextBox6c.Size = New System.Drawing.Size(268, 20)
        '
        'Button10c
        '
        Me.Button10c.Location = New System.Drawing.Point(289, 22)
        Me.Button10c.Size = New System.Drawing.Size(22, 22)
        Me.Button10c.Text = ">"
        '
        'Button3c
        '
        Me.Button3c.Location = New System.Drawing.Point(312, 22)
        Me.Button3c.Size = New System.Drawing.Size(34, 22)
        Me.Button3c.Text = "Txt"
        '
        'CheckBox5c
        '
        Me.CheckBox5c.Location = New System.Drawing.Point(346, 26)
        Me.CheckBox5c.Size = New System.Drawing.Size(15, 15)
        '
        'TextBox7c
        '
        Me.TextBox7c.Location = New System.Drawing.Point(360, 23)
        Me.TextBox7c.Size = New System.Drawing.Size(32, 20)
        Me.TextBox7c.Text = "1"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(4, 49)
        Me.Label31.Text = "x"
        '
        'TextBox_xc
        '
        Me.TextBox_xc.Location = New System.Drawing.Point(20, 46)
        Me.TextBox_xc.Size = New System.Drawing.Size(96, 20)
        Me.TextBox_xc.Text = "x-axis"
        '
        'CheckBox4xc
        '
        Me.CheckBox4xc.Location = New System.Drawing.Point(126, 49)
        Me.CheckBox4xc.Size = New System.Drawing.Size(15, 15)
        '
        'TextBox_dxc
        '
        Me.TextBox_dxc.Location = New System.Drawing.Point(166, 46)
        Me.TextBox_dxc.Size = New System.Drawing.Size(44, 20)
        Me.TextBox_dxc.Text = "1.0"
        '
        'TextBox_sxc
        '
        Me.TextBox_sxc.Location = New System.Drawing.Point(212, 46)
        Me.TextBox_sxc.Size = New System.Drawing.Size(44, 20)
        Me.TextBox_sxc.Text = "0"
        '
        'NumericUpDown_xc
        '
        Me.NumericUpDown_xc.Location = New System.Drawing.Point(258, 46)
        Me.NumericUpDown_xc.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDown_xc.Minimum = New Decimal(New Integer() {3, 0, 0, -2147483648})
        Me.NumericUpDown_xc.Size = New System.Drawing.Size(38, 20)
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(4, 70)
        Me.Label32.Text = "y"
        '
        'TextBox_yc
        '
        Me.TextBox_yc.Location = New System.Drawing.Point(20, 67)
        Me.TextBox_yc.Size = New System.Drawing.Size(96, 20)
        Me.TextBox_yc.Text = "y-axis"
        '
        'CheckBox4yc
        '
        Me.CheckBox4yc.Location = New System.Drawing.Point(126, 70)
        Me.CheckBox4yc.Size = New System.Drawing.Size(15, 15)
        '
        'TextBox_dyc
        '
        Me.TextBox_dyc.Location = New System.Drawing.Point(166, 67)
        Me.TextBox_dyc.Size = New System.Drawing.Size(44, 20)
        Me.TextBox_dyc.Text = "1.0"
        '
        'TextBox_syc
        '
        Me.TextBox_syc.Location = New System.Drawing.Point(212, 67)
        Me.TextBox_syc.Size = New System.Drawing.Size(44, 20)
        Me.TextBox_syc.Text = "0"
        '
        'NumericUpDown_yc
        '
        Me.NumericUpDown_yc.Location = New System.Drawing.Point(258, 67)
        Me.NumericUpDown_yc.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDown_yc.Minimum = New Decimal(New Integer() {3, 0, 0, -2147483648})
        Me.NumericUpDown_yc.Size = New System.Drawing.Size(38, 20)
        '
        'ComboBox2c
        '
        Me.ComboBox2c.Items.AddRange(New Object() {"Rect", "Circl"})
        Me.ComboBox2c.Location = New System.Drawing.Point(300, 66)
        Me.ComboBox2c.Size = New System.Drawing.Size(56, 21)
        Me.ComboBox2c.Text = "Rect"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Button_draw)
        Me.Panel3.Controls.Add(Me.Button8a)
        Me.Panel3.Controls.Add(Me.Button8b)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.TextBox4)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.NumericUpDown3)
        Me.Panel3.Controls.Add(Me.CheckBox1)
        Me.Panel3.Controls.Add(Me.Button_stop)
        Me.Panel3.Controls.Add(Me.CheckBox2)
        Me.Panel3.Controls.Add(Me.CheckBox1e)
        Me.Panel3.Controls.Add(Me.CheckBox1f)
        Me.Panel3.Controls.Add(Me.CheckBox7)
        Me.Panel3.Controls.Add(Me.NumericUpDown9)
        Me.Panel3.Controls.Add(Me.CheckBox1c)
        Me.Panel3.Controls.Add(Me.CheckBox1d)
        Me.Panel3.Controls.Add(Me.CheckBox3)
        Me.Panel3.Controls.Add(Me.NumericUpDown2)
        Me.Panel3.Controls.Add(Me.Label33)
        Me.Panel3.Controls.Add(Me.NumericUpDown6)
        Me.Panel3.Controls.Add(Me.Label34)
        Me.Panel3.Controls.Add(Me.CheckBox1a)
        Me.Panel3.Controls.Add(Me.CheckBox1b)
        Me.Panel3.Controls.Add(Me.CheckBox1g)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.Panel9)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.TextBox1)
        Me.Panel3.Controls.Add(Me.HScrollBar1)
        Me.Panel3.Controls.Add(Me.BirdEye)
        Me.Panel3.Controls.Add(Me.NumericUpDown7)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.NumericUpDown8)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.ComboBox1)
        Me.Panel3.Controls.Add(Me.Button11)
        Me.Panel3.Controls.Add(Me.Label38)
        Me.Panel3.Controls.Add(Me.TextBox2)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.TextBoxP1)
        Me.Panel3.Controls.Add(Me.TextBoxP2)
        Me.Panel3.Controls.Add(Me.TextBoxP3)
        Me.Panel3.Controls.Add(Me.TextBoxP4)
        Me.Panel3.Controls.Add(Me.Label36)
        Me.Panel3.Location = New System.Drawing.Point(0, 568)
        Me.Panel3.Size = New System.Drawing.Size(396, 222)
        '
        'Button_draw
        '
        Me.Button_draw.Location = New System.Drawing.Point(2, 0)
        Me.Button_draw.Size = New System.Drawing.Size(60, 22)
        Me.Button_draw.Text = "Draw"
        '
        'Button8a
        '
        Me.Button8a.Location = New System.Drawing.Point(64, 0)
        Me.Button8a.Size = New System.Drawing.Size(22, 22)
        Me.Button8a.Text = "<"
        '
        'Button8b
        '
        Me.Button8b.Location = New System.Drawing.Point(88, 0)
        Me.Button8b.Size = New System.Drawing.Size(22, 22)
        Me.Button8b.Text = ">"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(114, 4)
        Me.Label1.Text = "Frame"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(154, 1)
        Me.TextBox4.Size = New System.Drawing.Size(36, 20)
        Me.TextBox4.Text = "1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(194, 4)
        Me.Label2.Text = "Step"
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Location = New System.Drawing.Point(226, 1)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDown3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown3.Size = New System.Drawing.Size(44, 20)
        Me.NumericUpDown3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(274, 3)
        Me.CheckBox1.Text = "Stream"
        '
        'Button_stop
        '
        Me.Button_stop.Location = New System.Drawing.Point(344, 0)
        Me.Button_stop.Size = New System.Drawing.Size(50, 22)
        Me.Button_stop.Text = "Stop"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.Location = New System.Drawing.Point(2, 26)
        Me.CheckBox2.Text = "Colour"
        '
        'CheckBox1e
        '
        Me.CheckBox1e.AutoSize = True
        Me.CheckBox1e.Location = New System.Drawing.Point(70, 26)
        Me.CheckBox1e.Text = "Smooth"
        '
        'CheckBox1f
        '
        Me.CheckBox1f.AutoSize = True
        Me.CheckBox1f.Location = New System.Drawing.Point(140, 26)
        Me.CheckBox1f.Text = "Invert"
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(204, 26)
        Me.CheckBox7.Text = "Log"
        '
        'NumericUpDown9
        '
        Me.NumericUpDown9.Location = New System.Drawing.Point(250, 24)
        Me.NumericUpDown9.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown9.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown9.Size = New System.Drawing.Size(38, 20)
        Me.NumericUpDown9.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CheckBox1c
        '
        Me.CheckBox1c.AutoSize = True
        Me.CheckBox1c.Location = New System.Drawing.Point(296, 26)
        Me.CheckBox1c.Text = "Meter"
        '
        'CheckBox1d
        '
        Me.CheckBox1d.AutoSize = True
        Me.CheckBox1d.Location = New System.Drawing.Point(350, 26)
        Me.CheckBox1d.Text = "Grid"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(2, 48)
        Me.CheckBox3.Text = "Contour"
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(74, 46)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown2.Size = New System.Drawing.Size(40, 20)
        Me.NumericUpDown2.Value = New Decimal(New Integer() {7, 0, 0, 0})
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(116, 49)
        Me.Label33.Text = "levels"
        '
        'NumericUpDown6
        '
        Me.NumericUpDown6.Location = New System.Drawing.Point(156, 46)
        Me.NumericUpDown6.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown6.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown6.Size = New System.Drawing.Size(38, 20)
        Me.NumericUpDown6.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(196, 49)
        Me.Label34.Text = "px"
        '
        'CheckBox1a
        '
        Me.CheckBox1a.AutoSize = True
        Me.CheckBox1a.Location = New System.Drawing.Point(226, 48)
        Me.CheckBox1a.Text = "Flip V"
        '
        'CheckBox1b
        '
        Me.CheckBox1b.AutoSize = True
        Me.CheckBox1b.Location = New System.Drawing.Point(286, 48)
        Me.CheckBox1b.Text = "Flip H"
        '
        'CheckBox1g
        '
        Me.CheckBox1g.AutoSize = True
        Me.CheckBox1g.Location = New System.Drawing.Point(346, 48)
        Me.CheckBox1g.Text = "x/y"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.RadioButton6)
        Me.Panel5.Controls.Add(Me.PictureBox6a)
        Me.Panel5.Controls.Add(Me.PictureBox6b)
        Me.Panel5.Controls.Add(Me.RadioButton1)
        Me.Panel5.Controls.Add(Me.PictureBox1a)
        Me.Panel5.Controls.Add(Me.PictureBox1b)
        Me.Panel5.Controls.Add(Me.RadioButton2)
        Me.Panel5.Controls.Add(Me.PictureBox2a)
        Me.Panel5.Controls.Add(Me.PictureBox2b)
        Me.Panel5.Controls.Add(Me.RadioButton3)
        Me.Panel5.Controls.Add(Me.PictureBox3a)
        Me.Panel5.Controls.Add(Me.PictureBox3b)
        Me.Panel5.Controls.Add(Me.RadioButton4)
        Me.Panel5.Controls.Add(Me.PictureBox4a)
        Me.Panel5.Controls.Add(Me.PictureBox4b)
        Me.Panel5.Controls.Add(Me.RadioButton5)
        Me.Panel5.Controls.Add(Me.PictureBox5a)
        Me.Panel5.Controls.Add(Me.PictureBox5b)
        Me.Panel5.Controls.Add(Me.RadioButton7)
        Me.Panel5.Controls.Add(Me.PictureBox7a)
        Me.Panel5.Controls.Add(Me.PictureBox7b)
        Me.Panel5.Controls.Add(Me.Label35)
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(0, 68)
        Me.Panel5.Size = New System.Drawing.Size(396, 44)
        '
        'RadioButton6
        '
        Me.RadioButton6.Checked = True
        Me.RadioButton6.Location = New System.Drawing.Point(2, 2)
        Me.RadioButton6.Size = New System.Drawing.Size(80, 17)
        Me.RadioButton6.Text = "Cyan-Red"
        '
        'PictureBox6a
        '
        Me.PictureBox6a.Location = New System.Drawing.Point(82, 5)
        Me.PictureBox6a.Size = New System.Drawing.Size(6, 12)
        '
        'PictureBox6b
        '
        Me.PictureBox6b.Location = New System.Drawing.Point(89, 5)
        Me.PictureBox6b.Size = New System.Drawing.Size(6, 12)
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(100, 2)
        Me.RadioButton1.Size = New System.Drawing.Size(80, 17)
        Me.RadioButton1.Text = "Blue-Red"
        '
        'PictureBox1a
        '
        Me.PictureBox1a.Location = New System.Drawing.Point(180, 5)
        Me.PictureBox1a.Size = New System.Drawing.Size(6, 12)
        '
        'PictureBox1b
        '
        Me.PictureBox1b.Location = New System.Drawing.Point(187, 5)
        Me.PictureBox1b.Size = New System.Drawing.Size(6, 12)
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(198, 2)
        Me.RadioButton2.Size = New System.Drawing.Size(80, 17)
        Me.RadioButton2.Text = "W-Red"
        '
        'PictureBox2a
        '
        Me.PictureBox2a.Location = New System.Drawing.Point(278, 5)
        Me.PictureBox2a.Size = New System.Drawing.Size(6, 12)
        '
        'PictureBox2b
        '
        Me.PictureBox2b.Location = New System.Drawing.Point(285, 5)
        Me.PictureBox2b.Size = New System.Drawing.Size(6, 12)
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(296, 2)
        Me.RadioButton3.Size = New System.Drawing.Size(80, 17)
        Me.RadioButton3.Text = "W-Green"
        '
        'PictureBox3a
        '
        Me.PictureBox3a.Location = New System.Drawing.Point(376, 5)
        Me.PictureBox3a.Size = New System.Drawing.Size(6, 12)
        '
        'PictureBox3b
        '
        Me.PictureBox3b.Location = New System.Drawing.Point(383, 5)
        Me.PictureBox3b.Size = New System.Drawing.Size(6, 12)
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(2, 23)
        Me.RadioButton4.Size = New System.Drawing.Size(80, 17)
        Me.RadioButton4.Text = "W-Blue"
        '
        'PictureBox4a
        '
        Me.PictureBox4a.Location = New System.Drawing.Point(82, 26)
        Me.PictureBox4a.Size = New System.Drawing.Size(6, 12)
        '
        'PictureBox4b
        '
        Me.PictureBox4b.Location = New System.Drawing.Point(89, 26)
        Me.PictureBox4b.Size = New System.Drawing.Size(6, 12)
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(100, 23)
        Me.RadioButton5.Size = New System.Drawing.Size(80, 17)
        Me.RadioButton5.Text = "W-Black"
        '
        'PictureBox5a
        '
        Me.PictureBox5a.Location = New System.Drawing.Point(180, 26)
        Me.PictureBox5a.Size = New System.Drawing.Size(6, 12)
        '
        'PictureBox5b
        '
        Me.PictureBox5b.Location = New System.Drawing.Point(187, 26)
        Me.PictureBox5b.Size = New System.Drawing.Size(6, 12)
        '
        'RadioButton7
        '
        Me.RadioButton7.Location = New System.Drawing.Point(198, 23)
        Me.RadioButton7.Size = New System.Drawing.Size(80, 17)
        Me.RadioButton7.Text = "Black"
        '
        'PictureBox7a
        '
        Me.PictureBox7a.Location = New System.Drawing.Point(278, 26)
        Me.PictureBox7a.Size = New System.Drawing.Size(6, 12)
        '
        'PictureBox7b
        '
        Me.PictureBox7b.Location = New System.Drawing.Point(285, 26)
        Me.PictureBox7b.Size = New System.Drawing.Size(6, 12)
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(318, 24)
        Me.Label35.Text = "Colours"
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.Label3)
        Me.Panel9.Controls.Add(Me.TextBox1_a)
        Me.Panel9.Controls.Add(Me.HScrollBar1a)
        Me.Panel9.Controls.Add(Me.TextBox2_a)
        Me.Panel9.Controls.Add(Me.CheckBox4a)
        Me.Panel9.Controls.Add(Me.TextBox0_a)
        Me.Panel9.Controls.Add(Me.Label5)
        Me.Panel9.Controls.Add(Me.TextBox1_b)
        Me.Panel9.Controls.Add(Me.HScrollBar1b)
        Me.Panel9.Controls.Add(Me.TextBox2_b)
        Me.Panel9.Controls.Add(Me.CheckBox4b)
        Me.Panel9.Controls.Add(Me.TextBox0_b)
        Me.Panel9.Location = New System.Drawing.Point(0, 114)
        Me.Panel9.Size = New System.Drawing.Size(396, 44)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(2, 3)
        Me.Label3.Text = "Max %"
        '
        'TextBox1_a
        '
        Me.TextBox1_a.Location = New System.Drawing.Point(44, 0)
        Me.TextBox1_a.Size = New System.Drawing.Size(32, 20)
        '
        'HScrollBar1a
        '
        Me.HScrollBar1a.LargeChange = 1
        Me.HScrollBar1a.Location = New System.Drawing.Point(78, 2)
        Me.HScrollBar1a.Size = New System.Drawing.Size(100, 17)
        Me.HScrollBar1a.Value = 100
        '
        'TextBox2_a
        '
        Me.TextBox2_a.Location = New System.Drawing.Point(180, 0)
        Me.TextBox2_a.Size = New System.Drawing.Size(70, 20)
        '
        'CheckBox4a
        '
        Me.CheckBox4a.AutoSize = True
        Me.CheckBox4a.Location = New System.Drawing.Point(254, 2)
        Me.CheckBox4a.Text = "Fix"
        '
        'TextBox0_a
        '
        Me.TextBox0_a.Location = New System.Drawing.Point(300, 0)
        Me.TextBox0_a.Size = New System.Drawing.Size(94, 20)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(2, 25)
        Me.Label5.Text = "Min %"
        '
        'TextBox1_b
        '
        Me.TextBox1_b.Location = New System.Drawing.Point(44, 22)
        Me.TextBox1_b.Size = New System.Drawing.Size(32, 20)
        Me.TextBox1_b.Text = "0"
        '
        'HScrollBar1b
        '
        Me.HScrollBar1b.LargeChange = 1
        Me.HScrollBar1b.Location = New System.Drawing.Point(78, 24)
        Me.HScrollBar1b.Size = New System.Drawing.Size(100, 17)
        '
        'TextBox2_b
        '
        Me.TextBox2_b.Location = New System.Drawing.Point(180, 22)
        Me.TextBox2_b.Size = New System.Drawing.Size(70, 20)
        '
        'CheckBox4b
        '
        Me.CheckBox4b.AutoSize = True
        Me.CheckBox4b.Location = New System.Drawing.Point(254, 24)
        Me.CheckBox4b.Text = "Fix"
        '
        'TextBox0_b
        '
        Me.TextBox0_b.Location = New System.Drawing.Point(300, 22)
        Me.TextBox0_b.Size = New System.Drawing.Size(94, 20)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(2, 163)
        Me.Label6.Text = "Res."
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(44, 160)
        Me.TextBox1.Size = New System.Drawing.Size(32, 20)
        Me.TextBox1.Text = "50"
        '
        'HScrollBar1
        '
        Me.HScrollBar1.LargeChange = 1
        Me.HScrollBar1.Location = New System.Drawing.Point(78, 162)
        Me.HScrollBar1.Size = New System.Drawing.Size(100, 17)
        Me.HScrollBar1.Value = 50
        '
        'BirdEye
        '
        Me.BirdEye.AutoSize = True
        Me.BirdEye.Location = New System.Drawing.Point(184, 162)
        Me.BirdEye.Text = "Bird's eye"
        '
        'NumericUpDown7
        '
        Me.NumericUpDown7.Location = New System.Drawing.Point(266, 160)
        Me.NumericUpDown7.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDown7.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown7.Size = New System.Drawing.Size(38, 20)
        Me.NumericUpDown7.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(305, 163)
        Me.Label9.Text = "h"
        '
        'NumericUpDown8
        '
        Me.NumericUpDown8.Location = New System.Drawing.Point(318, 160)
        Me.NumericUpDown8.Maximum = New Decimal(New Integer() {90, 0, 0, 0})
        Me.NumericUpDown8.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NumericUpDown8.Size = New System.Drawing.Size(38, 20)
        Me.NumericUpDown8.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(358, 163)
        Me.Label10.Text = "deg"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(2, 185)
        Me.Label19.Text = "Line colour"
        '
        'ComboBox1
        '
        Me.ComboBox1.Items.AddRange(New Object() {"Black", "Red", "Green", "Yellow", "Blue", "White"})
        Me.ComboBox1.Location = New System.Drawing.Point(74, 182)
        Me.ComboBox1.Size = New System.Drawing.Size(62, 21)
        Me.ComboBox1.Text = "White"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(140, 181)
        Me.Button11.Size = New System.Drawing.Size(64, 22)
        Me.Button11.Text = "Integrate"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(206, 185)
        Me.Label38.Text = "="
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(220, 182)
        Me.TextBox2.Size = New System.Drawing.Size(100, 20)
        Me.TextBox2.Text = "0.000e+00"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(2, 205)
        Me.Label17.Text = "Sel."
        '
        'TextBoxP1
        '
        Me.TextBoxP1.Location = New System.Drawing.Point(44, 202)
        Me.TextBoxP1.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxP1.Text = "0"
        '
        'TextBoxP2
        '
        Me.TextBoxP2.Location = New System.Drawing.Point(86, 202)
        Me.TextBoxP2.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxP2.Text = "0"
        '
        'TextBoxP3
        '
        Me.TextBoxP3.Location = New System.Drawing.Point(128, 202)
        Me.TextBoxP3.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxP3.Text = "0"
        '
        'TextBoxP4
        '
        Me.TextBoxP4.Location = New System.Drawing.Point(170, 202)
        Me.TextBoxP4.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxP4.Text = "0"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(214, 205)
        Me.Label36.Text = "x, y, w, h (px)"
        '
        'Panel_P
        '
        Me.Panel_P.Controls.Add(Me.Button3)
        Me.Panel_P.Controls.Add(Me.PictureBoxA)
        Me.Panel_P.Controls.Add(Me.PictureBoxB)
        Me.Panel_P.Controls.Add(Me.PictureBoxC)
        Me.Panel_P.Controls.Add(Me.TextBox3)
        Me.Panel_P.AutoScroll = True
        Me.Panel_P.Location = New System.Drawing.Point(400, 0)
        Me.Panel_P.Size = New System.Drawing.Size(780, 780)
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(0, 0)
        Me.Button3.Size = New System.Drawing.Size(22, 22)
        Me.Button3.Text = "u"
        '
        'PictureBoxA
        '
        Me.PictureBoxA.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxA.Size = New System.Drawing.Size(100, 100)
        '
        'PictureBoxB
        '
        Me.PictureBoxB.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxB.Size = New System.Drawing.Size(100, 100)
        '
        'PictureBoxC
        '
        Me.PictureBoxC.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxC.Size = New System.Drawing.Size(100, 100)
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(0, 0)
        Me.TextBox3.Multiline = True
        Me.TextBox3.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox3.Size = New System.Drawing.Size(765, 765)
        Me.TextBox3.WordWrap = False
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(0, 0)
        Me.ListBox1.Size = New System.Drawing.Size(40, 20)
        Me.ListBox1.Visible = False
        '
        'TextBox_x
        '
        Me.TextBox_x.Location = New System.Drawing.Point(0, 0)
        Me.TextBox_x.Size = New System.Drawing.Size(40, 20)
        Me.TextBox_x.Visible = False
        '
        'TextBox_y
        '
        Me.TextBox_y.Location = New System.Drawing.Point(0, 0)
        Me.TextBox_y.Size = New System.Drawing.Size(40, 20)
        Me.TextBox_y.Visible = False
        '
        'Form1
        '
        Me.ClientSize = New System.Drawing.Size(396, 790)
        Me.Controls.Add(Me.DriveListBox1)
        Me.Controls.Add(Me.DirListBox1)
        Me.Controls.Add(Me.FileListBox1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel16)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel_P)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.TextBox_x)
        Me.Controls.Add(Me.TextBox_y)
        Me.Text = "Wscnt"
        CType(Me.NumericUpDown_L, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_N, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_N2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_xa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_ya, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_xb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_yb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_xc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_yc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_P.ResumeLayout(False)
        Me.Panel_P.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
