<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form8
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        ListBox1 = New System.Windows.Forms.ListBox()
        RadioButton_nothing = New System.Windows.Forms.RadioButton()
        RadioButton_Lam = New System.Windows.Forms.RadioButton()
        RadioButton_th = New System.Windows.Forms.RadioButton()
        RadioButton_an = New System.Windows.Forms.RadioButton()
        RadioButton_tk = New System.Windows.Forms.RadioButton()
        TextBox_tk = New System.Windows.Forms.TextBox()
        Label1 = New System.Windows.Forms.Label()
        TextBox1 = New System.Windows.Forms.TextBox()
        Label2 = New System.Windows.Forms.Label()
        TextBox2 = New System.Windows.Forms.TextBox()
        Label3 = New System.Windows.Forms.Label()
        NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Convert = New System.Windows.Forms.Button()
        ListBox_name = New System.Windows.Forms.ListBox()
        Label4 = New System.Windows.Forms.Label()
        TextBox3 = New System.Windows.Forms.TextBox()
        Save = New System.Windows.Forms.Button()
        Wsbch = New System.Windows.Forms.Button()
        Button_Return = New System.Windows.Forms.Button()
        ToolTip1 = New System.Windows.Forms.ToolTip(components)
        CType(NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        '
        ' ListBox1
        '
        ListBox1.Font = New System.Drawing.Font("Times New Roman", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ListBox1.FormattingEnabled = True
        ListBox1.ItemHeight = 15
        ListBox1.Items.AddRange(New Object() {"Wsf (FDTD)", "Wsr (RCWA)", "Wsb (BPM)"})
        ListBox1.Location = New System.Drawing.Point(12, 12)
        ListBox1.Name = "ListBox1"
        ListBox1.Size = New System.Drawing.Size(84, 49)
        ListBox1.TabIndex = 0
        '
        ' RadioButton_nothing
        '
        RadioButton_nothing.AutoSize = True
        RadioButton_nothing.Location = New System.Drawing.Point(110, 12)
        RadioButton_nothing.Name = "RadioButton_nothing"
        RadioButton_nothing.Size = New System.Drawing.Size(62, 16)
        RadioButton_nothing.TabIndex = 1
        RadioButton_nothing.TabStop = True
        RadioButton_nothing.Text = "nothing"
        RadioButton_nothing.UseVisualStyleBackColor = True
        '
        ' RadioButton_Lam
        '
        RadioButton_Lam.AutoSize = True
        RadioButton_Lam.Location = New System.Drawing.Point(110, 34)
        RadioButton_Lam.Name = "RadioButton_Lam"
        RadioButton_Lam.Size = New System.Drawing.Size(44, 16)
        RadioButton_Lam.TabIndex = 2
        RadioButton_Lam.Text = "Lam"
        RadioButton_Lam.UseVisualStyleBackColor = True
        '
        ' RadioButton_th
        '
        RadioButton_th.AutoSize = True
        RadioButton_th.Location = New System.Drawing.Point(110, 56)
        RadioButton_th.Name = "RadioButton_th"
        RadioButton_th.Size = New System.Drawing.Size(34, 16)
        RadioButton_th.TabIndex = 3
        RadioButton_th.Text = "th"
        RadioButton_th.UseVisualStyleBackColor = True
        '
        ' RadioButton_an
        '
        RadioButton_an.AutoSize = True
        RadioButton_an.Location = New System.Drawing.Point(110, 78)
        RadioButton_an.Name = "RadioButton_an"
        RadioButton_an.Size = New System.Drawing.Size(36, 16)
        RadioButton_an.TabIndex = 4
        RadioButton_an.Text = "an"
        RadioButton_an.UseVisualStyleBackColor = True
        '
        ' RadioButton_tk
        '
        RadioButton_tk.AutoSize = True
        RadioButton_tk.Location = New System.Drawing.Point(110, 100)
        RadioButton_tk.Name = "RadioButton_tk"
        RadioButton_tk.Size = New System.Drawing.Size(34, 16)
        RadioButton_tk.TabIndex = 5
        RadioButton_tk.Text = "tk"
        RadioButton_tk.UseVisualStyleBackColor = True
        '
        ' TextBox_tk
        '
        TextBox_tk.Location = New System.Drawing.Point(160, 88)
        TextBox_tk.Name = "TextBox_tk"
        TextBox_tk.Size = New System.Drawing.Size(100, 19)
        TextBox_tk.TabIndex = 6
        '
        ' Label1
        '
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(12, 130)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(37, 12)
        Label1.Text = "Initial"
        '
        ' TextBox1
        '
        TextBox1.Location = New System.Drawing.Point(70, 127)
        TextBox1.Name = "TextBox1"
        TextBox1.Size = New System.Drawing.Size(80, 19)
        TextBox1.TabIndex = 7
        TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        ' Label2
        '
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(12, 155)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(29, 12)
        Label2.Text = "Step"
        '
        ' TextBox2
        '
        TextBox2.Location = New System.Drawing.Point(70, 152)
        TextBox2.Name = "TextBox2"
        TextBox2.Size = New System.Drawing.Size(80, 19)
        TextBox2.TabIndex = 8
        TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        ' Label3
        '
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(12, 180)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(45, 12)
        Label3.Text = "Number"
        '
        ' NumericUpDown1
        '
        NumericUpDown1.Location = New System.Drawing.Point(70, 177)
        NumericUpDown1.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        NumericUpDown1.Name = "NumericUpDown1"
        NumericUpDown1.Size = New System.Drawing.Size(80, 19)
        NumericUpDown1.TabIndex = 9
        NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        ' Convert
        '
        Convert.Font = New System.Drawing.Font("Times New Roman", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Convert.Location = New System.Drawing.Point(170, 160)
        Convert.Name = "Convert"
        Convert.Size = New System.Drawing.Size(90, 36)
        Convert.TabIndex = 10
        Convert.Text = "Convert"
        Convert.UseVisualStyleBackColor = True
        '
        ' ListBox_name
        '
        ListBox_name.FormattingEnabled = True
        ListBox_name.HorizontalScrollbar = True
        ListBox_name.ItemHeight = 12
        ListBox_name.Location = New System.Drawing.Point(280, 12)
        ListBox_name.Name = "ListBox_name"
        ListBox_name.Size = New System.Drawing.Size(180, 184)
        ListBox_name.TabIndex = 11
        '
        ' Label4
        '
        Label4.AutoSize = True
        Label4.Location = New System.Drawing.Point(12, 215)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(38, 12)
        Label4.Text = "Folder"
        '
        ' TextBox3
        '
        TextBox3.Location = New System.Drawing.Point(70, 212)
        TextBox3.Name = "TextBox3"
        TextBox3.Size = New System.Drawing.Size(390, 19)
        TextBox3.TabIndex = 12
        '
        ' Save
        '
        Save.Font = New System.Drawing.Font("Times New Roman", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Save.Location = New System.Drawing.Point(70, 242)
        Save.Name = "Save"
        Save.Size = New System.Drawing.Size(80, 31)
        Save.TabIndex = 13
        Save.Text = "Save"
        Save.UseVisualStyleBackColor = True
        '
        ' Wsbch
        '
        Wsbch.Font = New System.Drawing.Font("Times New Roman", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Wsbch.Location = New System.Drawing.Point(170, 242)
        Wsbch.Name = "Wsbch"
        Wsbch.Size = New System.Drawing.Size(80, 31)
        Wsbch.TabIndex = 14
        Wsbch.Text = "Wsbch"
        Wsbch.UseVisualStyleBackColor = True
        '
        ' Button_Return
        '
        Button_Return.Font = New System.Drawing.Font("Times New Roman", 11.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Button_Return.Location = New System.Drawing.Point(380, 242)
        Button_Return.Name = "Button_Return"
        Button_Return.Size = New System.Drawing.Size(80, 31)
        Button_Return.TabIndex = 15
        Button_Return.Text = "Return"
        Button_Return.UseVisualStyleBackColor = True
        '
        ' Form8
        '
        AutoScaleDimensions = New System.Drawing.SizeF(6.0F, 12.0F)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        ClientSize = New System.Drawing.Size(474, 286)
        Controls.Add(ListBox1)
        Controls.Add(RadioButton_nothing)
        Controls.Add(RadioButton_Lam)
        Controls.Add(RadioButton_th)
        Controls.Add(RadioButton_an)
        Controls.Add(RadioButton_tk)
        Controls.Add(TextBox_tk)
        Controls.Add(Label1)
        Controls.Add(TextBox1)
        Controls.Add(Label2)
        Controls.Add(TextBox2)
        Controls.Add(Label3)
        Controls.Add(NumericUpDown1)
        Controls.Add(Convert)
        Controls.Add(ListBox_name)
        Controls.Add(Label4)
        Controls.Add(TextBox3)
        Controls.Add(Save)
        Controls.Add(Wsbch)
        Controls.Add(Button_Return)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        MaximizeBox = False
        Name = "Form8"
        Text = "Sequence"
        CType(NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents RadioButton_nothing As RadioButton
    Friend WithEvents RadioButton_Lam As RadioButton
    Friend WithEvents RadioButton_th As RadioButton
    Friend WithEvents RadioButton_an As RadioButton
    Friend WithEvents RadioButton_tk As RadioButton
    Friend WithEvents TextBox_tk As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents NumericUpDown1 As NumericUpDown
    Friend WithEvents Convert As Button
    Friend WithEvents ListBox_name As ListBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Save As Button
    Friend WithEvents Wsbch As Button
    Friend WithEvents Button_Return As Button
    Friend WithEvents ToolTip1 As ToolTip
End Class
