<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form5
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ListBox_nk = New System.Windows.Forms.ListBox()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Button_nk1 = New System.Windows.Forms.Button()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.TextBox_name = New System.Windows.Forms.TextBox()
        Me.TextBox_nk = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Add_nk = New System.Windows.Forms.Button()
        Me.Rm_nk = New System.Windows.Forms.Button()
        Me.Save = New System.Windows.Forms.Button()
        Me.Return_nk = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Open = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Button_nk2 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button_sort = New System.Windows.Forms.Button()
        Me.ListBox1d = New System.Windows.Forms.ListBox()
        Me.ListBox_nkd = New System.Windows.Forms.ListBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel17.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListBox_nk
        '
        Me.ListBox_nk.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox_nk.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListBox_nk.FormattingEnabled = True
        Me.ListBox_nk.ItemHeight = 12
        Me.ListBox_nk.Location = New System.Drawing.Point(257, 35)
        Me.ListBox_nk.Name = "ListBox_nk"
        Me.ListBox_nk.ScrollAlwaysVisible = True
        Me.ListBox_nk.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.ListBox_nk.Size = New System.Drawing.Size(210, 268)
        Me.ListBox_nk.TabIndex = 185
        '
        'Panel17
        '
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel17.Controls.Add(Me.Button_nk1)
        Me.Panel17.Controls.Add(Me.Label89)
        Me.Panel17.Controls.Add(Me.TextBox_name)
        Me.Panel17.Controls.Add(Me.TextBox_nk)
        Me.Panel17.Controls.Add(Me.Label79)
        Me.Panel17.Location = New System.Drawing.Point(9, 36)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(220, 267)
        Me.Panel17.TabIndex = 176
        '
        'Button_nk1
        '
        Me.Button_nk1.BackColor = System.Drawing.SystemColors.Control
        Me.Button_nk1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_nk1.Location = New System.Drawing.Point(124, 23)
        Me.Button_nk1.Name = "Button_nk1"
        Me.Button_nk1.Size = New System.Drawing.Size(70, 30)
        Me.Button_nk1.TabIndex = 1401
        Me.Button_nk1.Text = "Clear"
        Me.Button_nk1.UseVisualStyleBackColor = False
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(2, 4)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(85, 15)
        Me.Label89.TabIndex = 168
        Me.Label89.Text = "Material name"
        '
        'TextBox_name
        '
        Me.TextBox_name.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_name.Location = New System.Drawing.Point(93, 3)
        Me.TextBox_name.Name = "TextBox_name"
        Me.TextBox_name.Size = New System.Drawing.Size(103, 20)
        Me.TextBox_name.TabIndex = 167
        '
        'TextBox_nk
        '
        Me.TextBox_nk.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_nk.Location = New System.Drawing.Point(4, 55)
        Me.TextBox_nk.Multiline = True
        Me.TextBox_nk.Name = "TextBox_nk"
        Me.TextBox_nk.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_nk.Size = New System.Drawing.Size(210, 205)
        Me.TextBox_nk.TabIndex = 166
        Me.TextBox_nk.WordWrap = False
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(2, 34)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(68, 15)
        Me.Label79.TabIndex = 165
        Me.Label79.Text = "Lamda_n_k"
        '
        'Add_nk
        '
        Me.Add_nk.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Add_nk.Location = New System.Drawing.Point(230, 93)
        Me.Add_nk.Name = "Add_nk"
        Me.Add_nk.Size = New System.Drawing.Size(26, 24)
        Me.Add_nk.TabIndex = 10
        Me.Add_nk.Text = "a"
        Me.Add_nk.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Add_nk.UseVisualStyleBackColor = True
        '
        'Rm_nk
        '
        Me.Rm_nk.Font = New System.Drawing.Font("Webdings", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Rm_nk.Location = New System.Drawing.Point(230, 119)
        Me.Rm_nk.Name = "Rm_nk"
        Me.Rm_nk.Size = New System.Drawing.Size(26, 24)
        Me.Rm_nk.TabIndex = 12
        Me.Rm_nk.Text = "r"
        Me.Rm_nk.UseVisualStyleBackColor = True
        '
        'Save
        '
        Me.Save.BackColor = System.Drawing.SystemColors.Control
        Me.Save.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Save.Location = New System.Drawing.Point(392, 4)
        Me.Save.Name = "Save"
        Me.Save.Size = New System.Drawing.Size(70, 30)
        Me.Save.TabIndex = 1397
        Me.Save.Text = "Save"
        Me.Save.UseVisualStyleBackColor = False
        '
        'Return_nk
        '
        Me.Return_nk.BackColor = System.Drawing.SystemColors.Control
        Me.Return_nk.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Return_nk.Location = New System.Drawing.Point(11, 4)
        Me.Return_nk.Name = "Return_nk"
        Me.Return_nk.Size = New System.Drawing.Size(70, 30)
        Me.Return_nk.TabIndex = 1398
        Me.Return_nk.Text = "Return"
        Me.Return_nk.UseVisualStyleBackColor = False
        '
        'Open
        '
        Me.Open.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Open.Location = New System.Drawing.Point(463, 4)
        Me.Open.Name = "Open"
        Me.Open.Size = New System.Drawing.Size(70, 30)
        Me.Open.TabIndex = 1403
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
        Me.ListBox1.Location = New System.Drawing.Point(469, 35)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.ScrollAlwaysVisible = True
        Me.ListBox1.Size = New System.Drawing.Size(133, 268)
        Me.ListBox1.TabIndex = 1404
        '
        'Button_nk2
        '
        Me.Button_nk2.BackColor = System.Drawing.SystemColors.Control
        Me.Button_nk2.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_nk2.Location = New System.Drawing.Point(255, 4)
        Me.Button_nk2.Name = "Button_nk2"
        Me.Button_nk2.Size = New System.Drawing.Size(70, 30)
        Me.Button_nk2.TabIndex = 1407
        Me.Button_nk2.Text = "Clear"
        Me.Button_nk2.UseVisualStyleBackColor = False
        '
        'Button_sort
        '
        Me.Button_sort.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_sort.Location = New System.Drawing.Point(326, 4)
        Me.Button_sort.Name = "Button_sort"
        Me.Button_sort.Size = New System.Drawing.Size(65, 30)
        Me.Button_sort.TabIndex = 1411
        Me.Button_sort.Text = "Sort"
        Me.Button_sort.UseVisualStyleBackColor = True
        '
        'ListBox1d
        '
        Me.ListBox1d.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox1d.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListBox1d.FormattingEnabled = True
        Me.ListBox1d.ItemHeight = 12
        Me.ListBox1d.Location = New System.Drawing.Point(469, 35)
        Me.ListBox1d.Name = "ListBox1d"
        Me.ListBox1d.ScrollAlwaysVisible = True
        Me.ListBox1d.Size = New System.Drawing.Size(133, 268)
        Me.ListBox1d.TabIndex = 1412
        '
        'ListBox_nkd
        '
        Me.ListBox_nkd.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox_nkd.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListBox_nkd.FormattingEnabled = True
        Me.ListBox_nkd.HorizontalScrollbar = True
        Me.ListBox_nkd.ItemHeight = 12
        Me.ListBox_nkd.Location = New System.Drawing.Point(257, 35)
        Me.ListBox_nkd.Name = "ListBox_nkd"
        Me.ListBox_nkd.ScrollAlwaysVisible = True
        Me.ListBox_nkd.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.ListBox_nkd.Size = New System.Drawing.Size(206, 268)
        Me.ListBox_nkd.TabIndex = 1413
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(534, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(70, 30)
        Me.Button2.TabIndex = 1414
        Me.Button2.Text = "Copy"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Form5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(607, 308)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button_sort)
        Me.Controls.Add(Me.Button_nk2)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Open)
        Me.Controls.Add(Me.Return_nk)
        Me.Controls.Add(Me.Save)
        Me.Controls.Add(Me.ListBox_nk)
        Me.Controls.Add(Me.Panel17)
        Me.Controls.Add(Me.Rm_nk)
        Me.Controls.Add(Me.Add_nk)
        Me.Controls.Add(Me.ListBox_nkd)
        Me.Controls.Add(Me.ListBox1d)
        Me.Name = "Form5"
        Me.Text = "nk.dat setting"
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ListBox_nk As ListBox
    Friend WithEvents Panel17 As Panel
    Friend WithEvents Label89 As Label
    Friend WithEvents TextBox_name As TextBox
    Friend WithEvents Label79 As Label
    Friend WithEvents Add_nk As Button
    Friend WithEvents Rm_nk As Button
    Friend WithEvents TextBox_nk As TextBox
    Friend WithEvents Save As Button
    Friend WithEvents Return_nk As Button
    Friend WithEvents Button_nk1 As Button
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents Open As Button
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents Button_nk2 As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Button_sort As Button
    Friend WithEvents ListBox1d As ListBox
    Friend WithEvents ListBox_nkd As ListBox
    Friend WithEvents Button2 As Button
End Class
