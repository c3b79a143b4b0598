<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form6
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ListBox_sb = New System.Windows.Forms.ListBox()
        Me.Panel_sb = New System.Windows.Forms.Panel()
        Me.Label_sb3 = New System.Windows.Forms.Label()
        Me.Label_sb2 = New System.Windows.Forms.Label()
        Me.TextBox_sb3 = New System.Windows.Forms.TextBox()
        Me.Label_sb5 = New System.Windows.Forms.Label()
        Me.Label_sb1 = New System.Windows.Forms.Label()
        Me.Label_sb4 = New System.Windows.Forms.Label()
        Me.TextBox_sb2 = New System.Windows.Forms.TextBox()
        Me.Button_sb1 = New System.Windows.Forms.Button()
        Me.TextBox_sb = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.TextBox_sb1 = New System.Windows.Forms.TextBox()
        Me.Label_sb0 = New System.Windows.Forms.Label()
        Me.Add_sb = New System.Windows.Forms.Button()
        Me.Rm_sb = New System.Windows.Forms.Button()
        Me.Button_sb = New System.Windows.Forms.Button()
        Me.Save = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RadioButton_sb2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_sb1 = New System.Windows.Forms.RadioButton()
        Me.Open = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Button_sb2 = New System.Windows.Forms.Button()
        Me.Button_draw = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button_sort = New System.Windows.Forms.Button()
        Me.ListBox1d = New System.Windows.Forms.ListBox()
        Me.ListBox_sbd = New System.Windows.Forms.ListBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel_sb.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListBox_sb
        '
        Me.ListBox_sb.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox_sb.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListBox_sb.FormattingEnabled = True
        Me.ListBox_sb.HorizontalScrollbar = True
        Me.ListBox_sb.ItemHeight = 12
        Me.ListBox_sb.Location = New System.Drawing.Point(422, 42)
        Me.ListBox_sb.Name = "ListBox_sb"
        Me.ListBox_sb.ScrollAlwaysVisible = True
        Me.ListBox_sb.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.ListBox_sb.Size = New System.Drawing.Size(353, 196)
        Me.ListBox_sb.TabIndex = 185
        '
        'Panel_sb
        '
        Me.Panel_sb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_sb.Controls.Add(Me.Label_sb3)
        Me.Panel_sb.Controls.Add(Me.Label_sb2)
        Me.Panel_sb.Controls.Add(Me.TextBox_sb3)
        Me.Panel_sb.Controls.Add(Me.Label_sb5)
        Me.Panel_sb.Controls.Add(Me.Label_sb1)
        Me.Panel_sb.Controls.Add(Me.Label_sb4)
        Me.Panel_sb.Controls.Add(Me.TextBox_sb2)
        Me.Panel_sb.Controls.Add(Me.Button_sb1)
        Me.Panel_sb.Controls.Add(Me.TextBox_sb)
        Me.Panel_sb.Controls.Add(Me.Label88)
        Me.Panel_sb.Controls.Add(Me.TextBox_sb1)
        Me.Panel_sb.Controls.Add(Me.Label_sb0)
        Me.Panel_sb.Location = New System.Drawing.Point(10, 43)
        Me.Panel_sb.Name = "Panel_sb"
        Me.Panel_sb.Size = New System.Drawing.Size(384, 196)
        Me.Panel_sb.TabIndex = 176
        '
        'Label_sb3
        '
        Me.Label_sb3.AutoSize = True
        Me.Label_sb3.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sb3.Location = New System.Drawing.Point(283, 23)
        Me.Label_sb3.Name = "Label_sb3"
        Me.Label_sb3.Size = New System.Drawing.Size(24, 15)
        Me.Label_sb3.TabIndex = 1408
        Me.Label_sb3.Text = "μm"
        '
        'Label_sb2
        '
        Me.Label_sb2.AutoSize = True
        Me.Label_sb2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sb2.Location = New System.Drawing.Point(283, 3)
        Me.Label_sb2.Name = "Label_sb2"
        Me.Label_sb2.Size = New System.Drawing.Size(24, 15)
        Me.Label_sb2.TabIndex = 1407
        Me.Label_sb2.Text = "μm"
        '
        'TextBox_sb3
        '
        Me.TextBox_sb3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_sb3.Location = New System.Drawing.Point(204, 22)
        Me.TextBox_sb3.Name = "TextBox_sb3"
        Me.TextBox_sb3.Size = New System.Drawing.Size(78, 20)
        Me.TextBox_sb3.TabIndex = 1406
        Me.TextBox_sb3.Text = "0.02"
        '
        'Label_sb5
        '
        Me.Label_sb5.AutoSize = True
        Me.Label_sb5.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sb5.Location = New System.Drawing.Point(178, 24)
        Me.Label_sb5.Name = "Label_sb5"
        Me.Label_sb5.Size = New System.Drawing.Size(26, 15)
        Me.Label_sb5.TabIndex = 1405
        Me.Label_sb5.Text = "dz="
        '
        'Label_sb1
        '
        Me.Label_sb1.AutoSize = True
        Me.Label_sb1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sb1.Location = New System.Drawing.Point(7, 24)
        Me.Label_sb1.Name = "Label_sb1"
        Me.Label_sb1.Size = New System.Drawing.Size(58, 15)
        Me.Label_sb1.TabIndex = 1404
        Me.Label_sb1.Text = "AFM data"
        '
        'Label_sb4
        '
        Me.Label_sb4.AutoSize = True
        Me.Label_sb4.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sb4.Location = New System.Drawing.Point(178, 5)
        Me.Label_sb4.Name = "Label_sb4"
        Me.Label_sb4.Size = New System.Drawing.Size(44, 15)
        Me.Label_sb4.TabIndex = 1403
        Me.Label_sb4.Text = "dx, dy="
        '
        'TextBox_sb2
        '
        Me.TextBox_sb2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_sb2.Location = New System.Drawing.Point(223, 2)
        Me.TextBox_sb2.Name = "TextBox_sb2"
        Me.TextBox_sb2.Size = New System.Drawing.Size(59, 20)
        Me.TextBox_sb2.TabIndex = 1402
        Me.TextBox_sb2.Text = "0.07 0.07"
        '
        'Button_sb1
        '
        Me.Button_sb1.BackColor = System.Drawing.SystemColors.Control
        Me.Button_sb1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_sb1.Location = New System.Drawing.Point(309, 6)
        Me.Button_sb1.Name = "Button_sb1"
        Me.Button_sb1.Size = New System.Drawing.Size(70, 30)
        Me.Button_sb1.TabIndex = 1400
        Me.Button_sb1.Text = "Clear"
        Me.Button_sb1.UseVisualStyleBackColor = False
        '
        'TextBox_sb
        '
        Me.TextBox_sb.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_sb.Location = New System.Drawing.Point(3, 42)
        Me.TextBox_sb.Multiline = True
        Me.TextBox_sb.Name = "TextBox_sb"
        Me.TextBox_sb.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_sb.Size = New System.Drawing.Size(376, 148)
        Me.TextBox_sb.TabIndex = 186
        Me.TextBox_sb.WordWrap = False
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(3, 4)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(46, 15)
        Me.Label88.TabIndex = 182
        Me.Label88.Text = "sub No."
        '
        'TextBox_sb1
        '
        Me.TextBox_sb1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_sb1.Location = New System.Drawing.Point(51, 3)
        Me.TextBox_sb1.Name = "TextBox_sb1"
        Me.TextBox_sb1.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_sb1.TabIndex = 181
        Me.TextBox_sb1.Text = "1"
        '
        'Label_sb0
        '
        Me.Label_sb0.AutoSize = True
        Me.Label_sb0.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sb0.Location = New System.Drawing.Point(5, 24)
        Me.Label_sb0.Name = "Label_sb0"
        Me.Label_sb0.Size = New System.Drawing.Size(177, 15)
        Me.Label_sb0.TabIndex = 165
        Me.Label_sb0.Text = "4-points (x1 y1 x2 y2 x3 y3 x4 y4)"
        '
        'Add_sb
        '
        Me.Add_sb.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Add_sb.Location = New System.Drawing.Point(395, 90)
        Me.Add_sb.Name = "Add_sb"
        Me.Add_sb.Size = New System.Drawing.Size(26, 24)
        Me.Add_sb.TabIndex = 10
        Me.Add_sb.Text = "a"
        Me.Add_sb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Add_sb.UseVisualStyleBackColor = True
        '
        'Rm_sb
        '
        Me.Rm_sb.Font = New System.Drawing.Font("Webdings", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Rm_sb.Location = New System.Drawing.Point(395, 120)
        Me.Rm_sb.Name = "Rm_sb"
        Me.Rm_sb.Size = New System.Drawing.Size(26, 24)
        Me.Rm_sb.TabIndex = 12
        Me.Rm_sb.Text = "r"
        Me.Rm_sb.UseVisualStyleBackColor = True
        '
        'Button_sb
        '
        Me.Button_sb.BackColor = System.Drawing.SystemColors.Control
        Me.Button_sb.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_sb.Location = New System.Drawing.Point(12, 6)
        Me.Button_sb.Name = "Button_sb"
        Me.Button_sb.Size = New System.Drawing.Size(70, 30)
        Me.Button_sb.TabIndex = 1400
        Me.Button_sb.Text = "Return"
        Me.Button_sb.UseVisualStyleBackColor = False
        '
        'Save
        '
        Me.Save.BackColor = System.Drawing.SystemColors.Control
        Me.Save.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Save.Location = New System.Drawing.Point(558, 8)
        Me.Save.Name = "Save"
        Me.Save.Size = New System.Drawing.Size(70, 30)
        Me.Save.TabIndex = 1399
        Me.Save.Text = "Save"
        Me.Save.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.RadioButton_sb2)
        Me.Panel1.Controls.Add(Me.RadioButton_sb1)
        Me.Panel1.Location = New System.Drawing.Point(90, 7)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(169, 28)
        Me.Panel1.TabIndex = 1405
        '
        'RadioButton_sb2
        '
        Me.RadioButton_sb2.AutoSize = True
        Me.RadioButton_sb2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton_sb2.Location = New System.Drawing.Point(89, 4)
        Me.RadioButton_sb2.Name = "RadioButton_sb2"
        Me.RadioButton_sb2.Size = New System.Drawing.Size(76, 19)
        Me.RadioButton_sb2.TabIndex = 1406
        Me.RadioButton_sb2.TabStop = True
        Me.RadioButton_sb2.Text = "AFM data"
        Me.RadioButton_sb2.UseVisualStyleBackColor = True
        '
        'RadioButton_sb1
        '
        Me.RadioButton_sb1.AutoSize = True
        Me.RadioButton_sb1.Checked = True
        Me.RadioButton_sb1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton_sb1.Location = New System.Drawing.Point(4, 4)
        Me.RadioButton_sb1.Name = "RadioButton_sb1"
        Me.RadioButton_sb1.Size = New System.Drawing.Size(83, 19)
        Me.RadioButton_sb1.TabIndex = 1405
        Me.RadioButton_sb1.TabStop = True
        Me.RadioButton_sb1.Text = "Points data"
        Me.RadioButton_sb1.UseVisualStyleBackColor = True
        '
        'Open
        '
        Me.Open.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Open.Location = New System.Drawing.Point(629, 8)
        Me.Open.Name = "Open"
        Me.Open.Size = New System.Drawing.Size(70, 30)
        Me.Open.TabIndex = 1407
        Me.Open.Text = "Open"
        Me.Open.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ListBox1
        '
        Me.ListBox1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox1.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(779, 42)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.ScrollAlwaysVisible = True
        Me.ListBox1.Size = New System.Drawing.Size(65, 196)
        Me.ListBox1.TabIndex = 1408
        '
        'Button_sb2
        '
        Me.Button_sb2.BackColor = System.Drawing.SystemColors.Control
        Me.Button_sb2.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_sb2.Location = New System.Drawing.Point(421, 8)
        Me.Button_sb2.Name = "Button_sb2"
        Me.Button_sb2.Size = New System.Drawing.Size(70, 30)
        Me.Button_sb2.TabIndex = 1406
        Me.Button_sb2.Text = "Clear"
        Me.Button_sb2.UseVisualStyleBackColor = False
        '
        'Button_draw
        '
        Me.Button_draw.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_draw.Location = New System.Drawing.Point(700, 8)
        Me.Button_draw.Name = "Button_draw"
        Me.Button_draw.Size = New System.Drawing.Size(65, 30)
        Me.Button_draw.TabIndex = 1409
        Me.Button_draw.Text = "Draw"
        Me.Button_draw.UseVisualStyleBackColor = True
        '
        'Button_sort
        '
        Me.Button_sort.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_sort.Location = New System.Drawing.Point(492, 8)
        Me.Button_sort.Name = "Button_sort"
        Me.Button_sort.Size = New System.Drawing.Size(65, 30)
        Me.Button_sort.TabIndex = 1410
        Me.Button_sort.Text = "Sort"
        Me.Button_sort.UseVisualStyleBackColor = True
        '
        'ListBox1d
        '
        Me.ListBox1d.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListBox1d.FormattingEnabled = True
        Me.ListBox1d.ItemHeight = 12
        Me.ListBox1d.Location = New System.Drawing.Point(779, 42)
        Me.ListBox1d.Name = "ListBox1d"
        Me.ListBox1d.ScrollAlwaysVisible = True
        Me.ListBox1d.Size = New System.Drawing.Size(65, 196)
        Me.ListBox1d.TabIndex = 1411
        '
        'ListBox_sbd
        '
        Me.ListBox_sbd.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListBox_sbd.FormattingEnabled = True
        Me.ListBox_sbd.HorizontalScrollbar = True
        Me.ListBox_sbd.ItemHeight = 12
        Me.ListBox_sbd.Location = New System.Drawing.Point(422, 42)
        Me.ListBox_sbd.Name = "ListBox_sbd"
        Me.ListBox_sbd.ScrollAlwaysVisible = True
        Me.ListBox_sbd.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.ListBox_sbd.Size = New System.Drawing.Size(353, 196)
        Me.ListBox_sbd.TabIndex = 1412
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(766, 8)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(70, 30)
        Me.Button2.TabIndex = 1415
        Me.Button2.Text = "Copy"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Form6
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(845, 241)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button_sort)
        Me.Controls.Add(Me.Button_draw)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Open)
        Me.Controls.Add(Me.Button_sb2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button_sb)
        Me.Controls.Add(Me.Save)
        Me.Controls.Add(Me.ListBox_sb)
        Me.Controls.Add(Me.Panel_sb)
        Me.Controls.Add(Me.Add_sb)
        Me.Controls.Add(Me.Rm_sb)
        Me.Controls.Add(Me.ListBox1d)
        Me.Controls.Add(Me.ListBox_sbd)
        Me.Name = "Form6"
        Me.Text = "Sub.dat setting"
        Me.Panel_sb.ResumeLayout(False)
        Me.Panel_sb.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ListBox_sb As ListBox
    Friend WithEvents Panel_sb As Panel
    Friend WithEvents Label88 As Label
    Friend WithEvents TextBox_sb1 As TextBox
    Friend WithEvents Label_sb0 As Label
    Friend WithEvents Add_sb As Button
    Friend WithEvents Rm_sb As Button
    Friend WithEvents TextBox_sb As TextBox
    Friend WithEvents Button_sb1 As Button
    Friend WithEvents Button_sb As Button
    Friend WithEvents Save As Button
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents Label_sb1 As Label
    Friend WithEvents Label_sb4 As Label
    Friend WithEvents TextBox_sb2 As TextBox
    Friend WithEvents TextBox_sb3 As TextBox
    Friend WithEvents Label_sb5 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents RadioButton_sb2 As RadioButton
    Friend WithEvents RadioButton_sb1 As RadioButton
    Friend WithEvents Open As Button
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents Button_sb2 As Button
    Friend WithEvents Button_draw As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Label_sb2 As Label
    Friend WithEvents Label_sb3 As Label
    Friend WithEvents Button_sort As Button
    Friend WithEvents ListBox1d As ListBox
    Friend WithEvents ListBox_sbd As ListBox
    Friend WithEvents Button2 As Button
End Class
