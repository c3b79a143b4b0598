<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form9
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
        TextBox1 = New System.Windows.Forms.TextBox()
        RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Button1 = New System.Windows.Forms.Button()
        Button2 = New System.Windows.Forms.Button()
        CheckBox1 = New System.Windows.Forms.CheckBox()
        Button3 = New System.Windows.Forms.Button()
        Button4 = New System.Windows.Forms.Button()
        Button5 = New System.Windows.Forms.Button()
        TextBox3 = New System.Windows.Forms.TextBox()
        ToolTip1 = New System.Windows.Forms.ToolTip(components)
        SuspendLayout()
        '
        ' TextBox1
        '
        TextBox1.BackColor = System.Drawing.Color.White
        TextBox1.Font = New System.Drawing.Font("Times New Roman", 12.0F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextBox1.Location = New System.Drawing.Point(0, 0)
        TextBox1.Multiline = True
        TextBox1.Name = "TextBox1"
        TextBox1.ReadOnly = True
        TextBox1.Size = New System.Drawing.Size(380, 60)
        TextBox1.TabIndex = 0
        '
        ' RichTextBox1
        '
        RichTextBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        RichTextBox1.Location = New System.Drawing.Point(0, 60)
        RichTextBox1.Name = "RichTextBox1"
        RichTextBox1.Size = New System.Drawing.Size(380, 393)
        RichTextBox1.TabIndex = 1
        RichTextBox1.Text = ""
        RichTextBox1.WordWrap = False
        '
        ' Button1
        '
        Button1.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Button1.Font = New System.Drawing.Font("Times New Roman", 9.0F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Button1.Location = New System.Drawing.Point(2, 456)
        Button1.Name = "Button1"
        Button1.Size = New System.Drawing.Size(50, 22)
        Button1.TabIndex = 2
        Button1.Text = "Hide"
        Button1.UseVisualStyleBackColor = True
        '
        ' Button2
        '
        Button2.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Button2.Font = New System.Drawing.Font("Times New Roman", 9.0F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Button2.Location = New System.Drawing.Point(54, 456)
        Button2.Name = "Button2"
        Button2.Size = New System.Drawing.Size(50, 22)
        Button2.TabIndex = 3
        Button2.Text = "Copy"
        Button2.UseVisualStyleBackColor = True
        '
        ' CheckBox1
        '
        CheckBox1.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        CheckBox1.Font = New System.Drawing.Font("Times New Roman", 9.0F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBox1.Location = New System.Drawing.Point(108, 458)
        CheckBox1.Name = "CheckBox1"
        CheckBox1.Size = New System.Drawing.Size(44, 20)
        CheckBox1.TabIndex = 4
        CheckBox1.Text = "Tab"
        CheckBox1.UseVisualStyleBackColor = True
        '
        ' Button3
        '
        Button3.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Button3.Font = New System.Drawing.Font("Times New Roman", 9.0F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Button3.Location = New System.Drawing.Point(154, 456)
        Button3.Name = "Button3"
        Button3.Size = New System.Drawing.Size(50, 22)
        Button3.TabIndex = 5
        Button3.Text = "Save"
        Button3.UseVisualStyleBackColor = True
        '
        ' Button4
        '
        Button4.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Button4.Font = New System.Drawing.Font("Times New Roman", 9.0F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Button4.Location = New System.Drawing.Point(206, 456)
        Button4.Name = "Button4"
        Button4.Size = New System.Drawing.Size(50, 22)
        Button4.TabIndex = 6
        Button4.Text = "Draw"
        Button4.UseVisualStyleBackColor = True
        '
        ' Button5
        '
        Button5.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Button5.Location = New System.Drawing.Point(258, 456)
        Button5.Name = "Button5"
        Button5.Size = New System.Drawing.Size(22, 22)
        Button5.TabIndex = 7
        Button5.UseVisualStyleBackColor = True
        Button5.Visible = False
        '
        ' TextBox3
        '
        TextBox3.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        TextBox3.Location = New System.Drawing.Point(282, 457)
        TextBox3.Name = "TextBox3"
        TextBox3.ReadOnly = True
        TextBox3.Size = New System.Drawing.Size(96, 19)
        TextBox3.TabIndex = 8
        '
        ' Form9
        '
        AutoScaleDimensions = New System.Drawing.SizeF(6.0F, 12.0F)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        ClientSize = New System.Drawing.Size(381, 480)
        Controls.Add(TextBox3)
        Controls.Add(Button5)
        Controls.Add(Button4)
        Controls.Add(Button3)
        Controls.Add(CheckBox1)
        Controls.Add(Button2)
        Controls.Add(Button1)
        Controls.Add(RichTextBox1)
        Controls.Add(TextBox1)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        MaximizeBox = False
        MinimizeBox = False
        Name = "Form9"
        ShowInTaskbar = False
        Text = "Info_input/output"
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents RichTextBox1 As RichTextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents ToolTip1 As ToolTip
End Class
