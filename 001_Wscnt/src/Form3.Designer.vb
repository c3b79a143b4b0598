<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
    Inherits System.Windows.Forms.Form

    'Form はコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Panel_sb = New System.Windows.Forms.Panel()
        Me.TextBox_m2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox_wy = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox_wx = New System.Windows.Forms.TextBox()
        Me.Label_sb5 = New System.Windows.Forms.Label()
        Me.Label_sb4 = New System.Windows.Forms.Label()
        Me.TextBox_ny = New System.Windows.Forms.TextBox()
        Me.Clear = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.TextBox_nx = New System.Windows.Forms.TextBox()
        Me.TextBox_m1 = New System.Windows.Forms.TextBox()
        Me.Label_sb2 = New System.Windows.Forms.Label()
        Me.Add = New System.Windows.Forms.Button()
        Me.Button_return = New System.Windows.Forms.Button()
        Me.Save = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Button_Clear = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ListBox_sbd = New System.Windows.Forms.ListBox()
        Me.Copy = New System.Windows.Forms.Button()
        Me.Rm = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Panel_sb.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ListBox1.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.HorizontalScrollbar = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(422, 42)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.ScrollAlwaysVisible = True
        Me.ListBox1.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.ListBox1.Size = New System.Drawing.Size(395, 196)
        Me.ListBox1.TabIndex = 185
        '
        'Panel_sb
        '
        Me.Panel_sb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_sb.Controls.Add(Me.CheckBox1)
        Me.Panel_sb.Controls.Add(Me.TextBox_m2)
        Me.Panel_sb.Controls.Add(Me.Label2)
        Me.Panel_sb.Controls.Add(Me.TextBox_wy)
        Me.Panel_sb.Controls.Add(Me.Label1)
        Me.Panel_sb.Controls.Add(Me.TextBox_wx)
        Me.Panel_sb.Controls.Add(Me.Label_sb5)
        Me.Panel_sb.Controls.Add(Me.Label_sb4)
        Me.Panel_sb.Controls.Add(Me.TextBox_ny)
        Me.Panel_sb.Controls.Add(Me.Clear)
        Me.Panel_sb.Controls.Add(Me.TextBox1)
        Me.Panel_sb.Controls.Add(Me.Label88)
        Me.Panel_sb.Controls.Add(Me.TextBox_nx)
        Me.Panel_sb.Controls.Add(Me.TextBox_m1)
        Me.Panel_sb.Controls.Add(Me.Label_sb2)
        Me.Panel_sb.Location = New System.Drawing.Point(10, 43)
        Me.Panel_sb.Name = "Panel_sb"
        Me.Panel_sb.Size = New System.Drawing.Size(384, 196)
        Me.Panel_sb.TabIndex = 176
        '
        'TextBox_m2
        '
        Me.TextBox_m2.Enabled = False
        Me.TextBox_m2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_m2.Location = New System.Drawing.Point(255, 18)
        Me.TextBox_m2.Name = "TextBox_m2"
        Me.TextBox_m2.Size = New System.Drawing.Size(30, 20)
        Me.TextBox_m2.TabIndex = 1414
        Me.TextBox_m2.Text = "0"
        Me.TextBox_m2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(263, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 15)
        Me.Label2.TabIndex = 1413
        Me.Label2.Text = "m2"
        '
        'TextBox_wy
        '
        Me.TextBox_wy.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_wy.Location = New System.Drawing.Point(168, 18)
        Me.TextBox_wy.Name = "TextBox_wy"
        Me.TextBox_wy.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_wy.TabIndex = 1412
        Me.TextBox_wy.Text = "1.0"
        Me.TextBox_wy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(196, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 15)
        Me.Label1.TabIndex = 1411
        Me.Label1.Text = "wy"
        '
        'TextBox_wx
        '
        Me.TextBox_wx.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_wx.Location = New System.Drawing.Point(115, 18)
        Me.TextBox_wx.Name = "TextBox_wx"
        Me.TextBox_wx.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_wx.TabIndex = 1410
        Me.TextBox_wx.Text = "1.0"
        Me.TextBox_wx.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label_sb5
        '
        Me.Label_sb5.AutoSize = True
        Me.Label_sb5.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sb5.Location = New System.Drawing.Point(145, 2)
        Me.Label_sb5.Name = "Label_sb5"
        Me.Label_sb5.Size = New System.Drawing.Size(21, 15)
        Me.Label_sb5.TabIndex = 1405
        Me.Label_sb5.Text = "wx"
        '
        'Label_sb4
        '
        Me.Label_sb4.AutoSize = True
        Me.Label_sb4.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sb4.Location = New System.Drawing.Point(91, 2)
        Me.Label_sb4.Name = "Label_sb4"
        Me.Label_sb4.Size = New System.Drawing.Size(20, 15)
        Me.Label_sb4.TabIndex = 1403
        Me.Label_sb4.Text = "ny"
        '
        'TextBox_ny
        '
        Me.TextBox_ny.Enabled = False
        Me.TextBox_ny.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_ny.Location = New System.Drawing.Point(72, 18)
        Me.TextBox_ny.Name = "TextBox_ny"
        Me.TextBox_ny.Size = New System.Drawing.Size(40, 20)
        Me.TextBox_ny.TabIndex = 1402
        Me.TextBox_ny.Text = "0"
        Me.TextBox_ny.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Clear
        '
        Me.Clear.BackColor = System.Drawing.SystemColors.Control
        Me.Clear.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Clear.Location = New System.Drawing.Point(309, 6)
        Me.Clear.Name = "Clear"
        Me.Clear.Size = New System.Drawing.Size(70, 30)
        Me.Clear.TabIndex = 1400
        Me.Clear.Text = "Clear"
        Me.Clear.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("ＭＳ 明朝", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(3, 42)
        Me.TextBox1.MaxLength = 2147483647
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.Size = New System.Drawing.Size(376, 148)
        Me.TextBox1.TabIndex = 186
        Me.TextBox1.WordWrap = False
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(48, 2)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(20, 15)
        Me.Label88.TabIndex = 182
        Me.Label88.Text = "nx"
        '
        'TextBox_nx
        '
        Me.TextBox_nx.Enabled = False
        Me.TextBox_nx.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_nx.Location = New System.Drawing.Point(29, 18)
        Me.TextBox_nx.Name = "TextBox_nx"
        Me.TextBox_nx.Size = New System.Drawing.Size(40, 20)
        Me.TextBox_nx.TabIndex = 181
        Me.TextBox_nx.Text = "0"
        Me.TextBox_nx.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_m1
        '
        Me.TextBox_m1.Enabled = False
        Me.TextBox_m1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_m1.Location = New System.Drawing.Point(221, 18)
        Me.TextBox_m1.Name = "TextBox_m1"
        Me.TextBox_m1.Size = New System.Drawing.Size(30, 20)
        Me.TextBox_m1.TabIndex = 1409
        Me.TextBox_m1.Text = "0"
        Me.TextBox_m1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label_sb2
        '
        Me.Label_sb2.AutoSize = True
        Me.Label_sb2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sb2.Location = New System.Drawing.Point(229, 2)
        Me.Label_sb2.Name = "Label_sb2"
        Me.Label_sb2.Size = New System.Drawing.Size(23, 15)
        Me.Label_sb2.TabIndex = 1407
        Me.Label_sb2.Text = "m1"
        '
        'Add
        '
        Me.Add.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Add.Location = New System.Drawing.Point(395, 90)
        Me.Add.Name = "Add"
        Me.Add.Size = New System.Drawing.Size(26, 24)
        Me.Add.TabIndex = 10
        Me.Add.Text = "a"
        Me.Add.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Add.UseVisualStyleBackColor = True
        '
        'Button_return
        '
        Me.Button_return.BackColor = System.Drawing.SystemColors.Control
        Me.Button_return.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_return.Location = New System.Drawing.Point(12, 6)
        Me.Button_return.Name = "Button_return"
        Me.Button_return.Size = New System.Drawing.Size(70, 30)
        Me.Button_return.TabIndex = 1400
        Me.Button_return.Text = "Return"
        Me.Button_return.UseVisualStyleBackColor = False
        '
        'Save
        '
        Me.Save.BackColor = System.Drawing.SystemColors.Control
        Me.Save.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Save.Location = New System.Drawing.Point(492, 8)
        Me.Save.Name = "Save"
        Me.Save.Size = New System.Drawing.Size(70, 30)
        Me.Save.TabIndex = 1399
        Me.Save.Text = "Save"
        Me.Save.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Button_Clear
        '
        Me.Button_Clear.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Clear.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Clear.Location = New System.Drawing.Point(421, 8)
        Me.Button_Clear.Name = "Button_Clear"
        Me.Button_Clear.Size = New System.Drawing.Size(70, 30)
        Me.Button_Clear.TabIndex = 1406
        Me.Button_Clear.Text = "Clear"
        Me.Button_Clear.UseVisualStyleBackColor = False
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
        'Copy
        '
        Me.Copy.BackColor = System.Drawing.SystemColors.Control
        Me.Copy.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Copy.Location = New System.Drawing.Point(564, 8)
        Me.Copy.Name = "Copy"
        Me.Copy.Size = New System.Drawing.Size(70, 30)
        Me.Copy.TabIndex = 1415
        Me.Copy.Text = "Copy"
        Me.Copy.UseVisualStyleBackColor = False
        '
        'Rm
        '
        Me.Rm.Font = New System.Drawing.Font("Webdings", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Rm.Location = New System.Drawing.Point(395, 120)
        Me.Rm.Name = "Rm"
        Me.Rm.Size = New System.Drawing.Size(26, 24)
        Me.Rm.TabIndex = 12
        Me.Rm.Text = "r"
        Me.Rm.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Enabled = False
        Me.CheckBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox1.Location = New System.Drawing.Point(10, 21)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(12, 11)
        Me.CheckBox1.TabIndex = 1415
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(819, 241)
        Me.Controls.Add(Me.Copy)
        Me.Controls.Add(Me.Button_Clear)
        Me.Controls.Add(Me.Button_return)
        Me.Controls.Add(Me.Save)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Panel_sb)
        Me.Controls.Add(Me.Add)
        Me.Controls.Add(Me.Rm)
        Me.Controls.Add(Me.ListBox_sbd)
        Me.Name = "Form3"
        Me.Text = "Edit"
        Me.Panel_sb.ResumeLayout(False)
        Me.Panel_sb.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Panel_sb As System.Windows.Forms.Panel
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents TextBox_nx As System.Windows.Forms.TextBox
    Friend WithEvents Add As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Clear As System.Windows.Forms.Button
    Friend WithEvents Button_return As System.Windows.Forms.Button
    Friend WithEvents Save As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label_sb4 As System.Windows.Forms.Label
    Friend WithEvents TextBox_ny As System.Windows.Forms.TextBox
    Friend WithEvents Label_sb5 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Button_Clear As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label_sb2 As System.Windows.Forms.Label
    Friend WithEvents ListBox_sbd As System.Windows.Forms.ListBox
    Friend WithEvents Copy As System.Windows.Forms.Button
    Friend WithEvents TextBox_m2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox_wy As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox_wx As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_m1 As System.Windows.Forms.TextBox
    Friend WithEvents Rm As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
End Class
