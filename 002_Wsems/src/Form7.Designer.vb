<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form7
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
        Button1 = New System.Windows.Forms.Button()
        PictureBox1 = New System.Windows.Forms.PictureBox()
        ToolTip1 = New System.Windows.Forms.ToolTip(components)
        CType(PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        TextBox1.Size = New System.Drawing.Size(358, 120)
        TextBox1.TabIndex = 0
        '
        ' Button1
        '
        Button1.Font = New System.Drawing.Font("Times New Roman", 9.0F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Button1.Location = New System.Drawing.Point(359, 0)
        Button1.Name = "Button1"
        Button1.Size = New System.Drawing.Size(22, 22)
        Button1.TabIndex = 1
        Button1.Text = "×"
        Button1.UseVisualStyleBackColor = True
        '
        ' PictureBox1
        '
        PictureBox1.BackColor = System.Drawing.Color.White
        PictureBox1.Location = New System.Drawing.Point(0, 120)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New System.Drawing.Size(380, 195)
        PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        PictureBox1.TabIndex = 2
        PictureBox1.TabStop = False
        '
        ' Form7
        '
        AutoScaleDimensions = New System.Drawing.SizeF(6.0F, 12.0F)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        ClientSize = New System.Drawing.Size(381, 315)
        Controls.Add(PictureBox1)
        Controls.Add(Button1)
        Controls.Add(TextBox1)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        MaximizeBox = False
        MinimizeBox = False
        Name = "Form7"
        ShowInTaskbar = False
        Text = "Info"
        CType(PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Button1 As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents ToolTip1 As ToolTip
End Class
