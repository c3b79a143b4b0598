' Fills the source-setting form from the fixed-width settings file `wsf_ems.dat` each time the
' form becomes visible, or sets default list selections when that file is absent. It then enables
' or disables this form's controls, and two text boxes on `Form1`, according to whether `Form1`'s
' A1 and A2 values are zero. The change handlers tint the `Run` control light red after an edit,
' and some of them also keep the coordinate radio buttons and the `ListBox_L6`/`ListBox_L7` pair
' in step with other selections. Double-clicking `ListBox2` loads a chosen output file into
' `Form9` and, for some entries, a picture into `Form10` placed beside it.
Imports System.IO

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    'デフォルトファイル設定
    Private Sub Form2_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged

        Try

            If Me.Visible = True Then

                ' The caption is rebuilt on every show, so a change to `Fcap` appears the next
                ' time the form becomes visible.
                Me.Text = "Wsf_ems / \" & Fcap & " / Source setting"

                Dim s As String
                Dim fs As Object
                fs = CreateObject("Scripting.FileSystemObject")
                Dim fn As String
                ' The path is built from the current directory, so the file found depends on the
                ' process working directory at the moment the form is shown.
                fn = CurDir & "\wsf_ems.dat"

                If System.IO.File.Exists(fn) Then

                    ' A zero-length file is neither read nor replaced by defaults, so every
                    ' control keeps whatever it held before.
                    If fs.GetFile(fn).Size <> 0 Then
                        ' `FileShare.ReadWrite` allows the file to stay open for writing elsewhere
                        ' while it is read here.
                        Using fl As System.IO.FileStream =
                    System.IO.File.Open(fn,
                    System.IO.FileMode.Open,
                    System.IO.FileAccess.Read,
                    System.IO.FileShare.ReadWrite)
                        ' The settings file is decoded as Shift_JIS text; every field below is cut
                        ' out by character position after decoding.
                        Dim enc As System.Text.Encoding =
                    System.Text.Encoding.GetEncoding("shift_jis")
                        Using sr As System.IO.StreamReader =
                    New System.IO.StreamReader(fl, enc)
                        '最初の2行を捨てる
                        sr.ReadLine()
                        sr.ReadLine()
                        s = sr.ReadLine

                        ' A non-numeric field, a line shorter than the requested span, or an index
                        ' past the list's item count throws here, and the outer handler shows the
                        ' caution message with the remaining controls unchanged.
                        Me.ListBox_G1.SelectedIndex = CInt(s.Substring(0, 10).Trim())
                        Me.NumericUpDown_G2.Text = s.Substring(10, 10).Trim()
                        Me.NumericUpDown_G3.Text = s.Substring(20, 10).Trim()
                        ' `G4` and `G5` share one 10-character slot: `G4` takes columns 30–38 and
                        ' `G5` the single character at column 39, so `G5` can hold only 0–9.
                        Me.ListBox_G4.SelectedIndex = CInt(s.Substring(30, 9).Trim())
                        Me.ListBox_G5.SelectedIndex = CInt(s.Substring(39, 1).Trim())
                        Me.TextBox_G6.Text = s.Substring(40, 10).Trim()
                        Me.ListBox_G7.SelectedIndex = CInt(s.Substring(50, 10).Trim())
                        Me.NumericUpDown_G8.Text = s.Substring(60, 10).Trim()
                        ' The 8th field is optional: a line that ends at column 70, or a
                        ' non-integer value, falls back to index 0 instead of aborting the load.
                        Try
                            Me.ListBox_G9.SelectedIndex = CInt(s.Substring(70, 10).Trim())
                        Catch ex As Exception
                            Me.ListBox_G9.SelectedIndex = 0
                        End Try
                        sr.ReadLine()
                        s = sr.ReadLine
                        ' Only the texts "0" to "5" select an item; any other value leaves
                        ' `ListBox_L1` on its current selection without raising an error.
                        If s.Substring(0, 10).Trim() = "0" Then
                            Me.ListBox_L1.SelectedIndex = 0
                        ElseIf s.Substring(0, 10).Trim() = "1" Then
                            Me.ListBox_L1.SelectedIndex = 1
                        ElseIf s.Substring(0, 10).Trim() = "2" Then
                            Me.ListBox_L1.SelectedIndex = 2
                        ElseIf s.Substring(0, 10).Trim() = "3" Then
                            Me.ListBox_L1.SelectedIndex = 3
                        ElseIf s.Substring(0, 10).Trim() = "4" Then
                            Me.ListBox_L1.SelectedIndex = 4
                        ElseIf s.Substring(0, 10).Trim() = "5" Then
                            Me.ListBox_L1.SelectedIndex = 5
                        End If

                        Me.TextBox_L2.Text = s.Substring(10, 10).Trim()
                        Me.ListBox_L3.SelectedIndex = CInt(s.Substring(20, 10).Trim())
                        Me.ListBox_L4.SelectedIndex = CInt(s.Substring(30, 10).Trim())
                        Me.TextBox_L5.Text = s.Substring(40, 10).Trim()
                        ' Assigning `Text` on a list box selects the item whose text matches the
                        ' field, rather than setting an index.
                        Me.ListBox_L6.Text = s.Substring(50, 10).Trim()
                        Me.ListBox_L7.Text = s.Substring(60, 10).Trim()
                        sr.ReadLine()
                        s = sr.ReadLine
                        ' Any value other than "0", including a blank field, turns the check box
                        ' on.
                        If s.Substring(0, 10).Trim() = "0" Then
                            Me.CheckBox_SC0.Checked = False
                        Else
                            Me.CheckBox_SC0.Checked = True
                        End If
                        Me.NumericUpDown_SC1.Text = s.Substring(10, 10).Trim()
                        Me.NumericUpDown_SC2.Text = s.Substring(20, 10).Trim()
                        Me.NumericUpDown_SC3.Text = s.Substring(30, 10).Trim()
                        sr.ReadLine()
                        s = sr.ReadLine
                        If s.Substring(0, 10).Trim() = "0" Then
                            Me.CheckBox_F.Checked = False
                        Else
                            Me.CheckBox_F.Checked = True
                        End If
                        Me.NumericUpDown_F1.Text = s.Substring(10, 10).Trim()
                        Me.TextBox_F2.Text = s.Substring(20, 10).Trim()
                        Me.TextBox_F3.Text = s.Substring(30, 10).Trim()
                        If s.Substring(40, 10).Trim() = "0" Then
                            Me.CheckBox_SP0.Checked = False
                        Else
                            Me.CheckBox_SP0.Checked = True
                        End If
                        Me.NumericUpDown_SP1.Text = s.Substring(50, 10).Trim()
                        Me.TextBox_SP2.Text = s.Substring(60, 10).Trim()
                        ' `TextBox_I1` is only refilled further down, so a blank `SP2` field
                        ' copies whatever `TextBox_I1` held before this load.
                        If Me.TextBox_SP2.Text = "" Then Me.TextBox_SP2.Text = Me.TextBox_I1.Text
                        ' The line may end at column 70; the short-line exception is swallowed and
                        ' `TextBox_SP3` keeps its previous text.
                        Try
                            Me.TextBox_SP3.Text = s.Substring(70, 10).Trim()
                            ' A blank `SP3` falls back to `SP2`, which may itself have just fallen
                            ' back to `I1`.
                            If Me.TextBox_SP3.Text = "" Then Me.TextBox_SP3.Text = Me.TextBox_SP2.Text
                        Catch ex As ArgumentOutOfRangeException
                        End Try
                        '3行捨てる'
                        sr.ReadLine()
                        sr.ReadLine()
                        sr.ReadLine()
                        s = sr.ReadLine
                        Me.TextBox_I1.Text = s.Substring(0, 10).Trim()
                        Me.TextBox_I2.Text = s.Substring(10, 10).Trim()
                        Me.TextBox_I3.Text = s.Substring(20, 10).Trim()
                        Me.TextBox_I4.Text = s.Substring(30, 10).Trim()
                        '--------1行捨てる
                        sr.ReadLine()
                        s = sr.ReadLine
                        Me.TextBox_I5.Text = s.Substring(0, 10).Trim()
                        Me.TextBox_I6.Text = s.Substring(10, 10).Trim()
                        Me.TextBox_I7.Text = s.Substring(20, 10).Trim()
                        Me.TextBox_I8.Text = s.Substring(30, 10).Trim()
                        Me.TextBox_I9.Text = s.Substring(40, 10).Trim()
                        Me.TextBox_Ia.Text = s.Substring(50, 10).Trim()
                        Me.NumericUpDown_Ib.Text = s.Substring(60, 10).Trim()
                        ' The 15th file line supplies `I5` through `Ic` in column order 0, 10, …,
                        ' 70, and two trailing lines are then read off.
                        Me.NumericUpDown_Ic.Text = s.Substring(70, 10).Trim()
                        '---2行捨てる'
                        sr.ReadLine()
                        sr.ReadLine()
                        ' Leaving the Using blocks closes the reader and the FileStream fl, also on an error.
                        End Using
                        End Using
                    End If
                Else
                    ' Without the file, only the list selections get defaults, all at index 0
                    ' except `ListBox_L7` at index 1. Text boxes and numeric fields keep their
                    ' current contents.
                    Me.ListBox_G1.SelectedIndex = 0
                    Me.ListBox_G4.SelectedIndex = 0
                    Me.ListBox_G5.SelectedIndex = 0
                    Me.ListBox_G7.SelectedIndex = 0
                    Me.ListBox_G9.SelectedIndex = 0
                    Me.ListBox_L1.SelectedIndex = 0
                    Me.ListBox_L3.SelectedIndex = 0
                    Me.ListBox_L4.SelectedIndex = 0
                    Me.ListBox_L6.SelectedIndex = 0
                    Me.ListBox_L7.SelectedIndex = 1
                End If

                '座標変換ボタンの設定
                Me.RadioButton_yz.Enabled = Form1.RadioButton_yz.Enabled
                ' The assignments that follow leave both radio buttons enabled and checked. The A2
                ' and A1 tests below then decide their final states.
                Me.RadioButton_yz.Checked = Form1.RadioButton_yz.Checked
                Me.RadioButton_xz.Enabled = Form1.RadioButton_xz.Enabled
                Me.RadioButton_xz.Checked = Form1.RadioButton_xz.Checked
                Me.RadioButton_yz.Enabled = True
                Me.RadioButton_yz.Checked = True
                Me.RadioButton_xz.Enabled = True
                Me.RadioButton_xz.Checked = True

                s = Form1.TextBox_A2.Text
                ' The A2 value is rounded to four decimals before the zero test, so, for example,
                ' 0.00004 formats as "0.0" and counts as zero. Non-numeric text throws and skips
                ' all remaining setup.
                If Single.Parse(CSng(s).ToString("##0.0###").Trim()) = 0 Then
                    'A2=0の時は---
                    Me.RadioButton_yz.Enabled = False
                    Me.RadioButton_yz.Checked = False
                    Me.RadioButton_xz.Enabled = True
                    Me.RadioButton_xz.Checked = True
                    ' This branch also disables a text box on `Form1`, so showing this form
                    ' changes `Form1`'s state.
                    Form1.TextBox_S4.Enabled = False
                    Me.TextBox_I6.Enabled = False
                    Me.TextBox_I8.Enabled = False
                    Me.TextBox_Ia.Enabled = False
                    Me.NumericUpDown_Ic.Enabled = False
                    Me.ListBox_G5.Enabled = False
                    Me.NumericUpDown_SC2.Enabled = False
                Else
                    Me.RadioButton_yz.Enabled = True
                    Me.RadioButton_yz.Checked = True
                    Form1.TextBox_S4.Enabled = True
                    Me.TextBox_I6.Enabled = True
                    Me.TextBox_I8.Enabled = True
                    Me.TextBox_Ia.Enabled = True
                    Me.NumericUpDown_Ic.Enabled = True
                    Me.ListBox_G5.Enabled = True
                    Me.NumericUpDown_SC2.Enabled = True
                End If

                s = Form1.TextBox_A1.Text
                ' The A1 test runs after the A2 test, so when both are zero the final state is
                ' `yz` enabled and checked and `xz` disabled.
                If Single.Parse(CSng(s).ToString("##0.0###").Trim()) = 0 Then
                    'A1=0の時は-
                    Me.RadioButton_xz.Enabled = False
                    Me.RadioButton_xz.Checked = False
                    Me.RadioButton_yz.Enabled = True
                    Me.RadioButton_yz.Checked = True
                    Form1.TextBox_S3.Enabled = False
                    Me.TextBox_I5.Enabled = False
                    Me.TextBox_I7.Enabled = False
                    Me.TextBox_I9.Enabled = False
                    Me.NumericUpDown_Ib.Enabled = False
                    Me.ListBox_G4.Enabled = False
                    Me.NumericUpDown_SC1.Enabled = False
                Else
                    Me.RadioButton_xz.Enabled = True
                    Me.RadioButton_xz.Checked = True
                    Form1.TextBox_S3.Enabled = True
                    Me.TextBox_I5.Enabled = True
                    Me.TextBox_I7.Enabled = True
                    Me.TextBox_I9.Enabled = True
                    Me.NumericUpDown_Ib.Enabled = True
                    Me.ListBox_G4.Enabled = True
                    Me.NumericUpDown_SC1.Enabled = True
                End If

                ' `TextBox_I3` stays usable only when both `I5` and `I6` are enabled, that is when
                ' neither A1 nor A2 counts as zero.
                If Me.TextBox_I5.Enabled = False Or Me.TextBox_I6.Enabled = False Then
                    Me.TextBox_I3.Enabled = False
                Else
                    Me.TextBox_I3.Enabled = True
                End If
                ' 外観モデルファイルの指定
                If Me.ListBox_G1.SelectedIndex = 0 Then
                    Me.ListBox_L6.Enabled = False
                    Me.ListBox_L7.Enabled = False
                Else
                    If Me.ListBox_L1.SelectedIndex = 0 Then
                        Me.ListBox_L6.Enabled = True
                        Me.ListBox_L7.Enabled = False
                    Else
                        Me.ListBox_L6.Enabled = False
                        Me.ListBox_L7.Enabled = True
                    End If
                End If
            End If

        Catch ex As Exception
            ' Every failure in the handler, whether from file layout, parsing or list indexes,
            ' ends here with a single caution message and no detail.
            MessageBox.Show(msg1_c08, "Caution", MessageBoxButtons.OK)
        End Try

    End Sub

    Private Sub ListBox_L4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox_L4.SelectedIndexChanged


        ' Index 1 prefers the `xz` view and index 2 the `yz` view, each only when that radio
        ' button is enabled. Other indices leave the radio buttons as they are.
        If Me.ListBox_L4.SelectedIndex = 1 And Me.RadioButton_xz.Enabled = True Then
            RadioButton_xz.Checked = True
        ElseIf Me.ListBox_L4.SelectedIndex = 2 And Me.RadioButton_yz.Enabled = True Then
            RadioButton_yz.Checked = True
        End If

        ' Each edit handler tints `Run` light red (255, 192, 192) after a setting changes.
        Run.BackColor = Color.FromArgb(255, 192, 192)

    End Sub

    Private Sub TextBox_F3_TextChanged(sender As Object, e As EventArgs) Handles TextBox_F3.TextChanged

        Run.BackColor = Color.FromArgb(255, 192, 192)

    End Sub

    Private Sub ListBox_L1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox_L1.SelectedIndexChanged

        ' This repeats the appearance-model rule used on show. `G1` at index 0 disables both
        ' lists; otherwise `L1` index 0 enables `L6` and any other index enables `L7`.
        If Me.ListBox_G1.SelectedIndex = 0 Then
            Me.ListBox_L6.Enabled = False
            Me.ListBox_L7.Enabled = False
        Else
            If Me.ListBox_L1.SelectedIndex = 0 Then
                Me.ListBox_L6.Enabled = True
                Me.ListBox_L7.Enabled = False
            Else
                Me.ListBox_L6.Enabled = False
                Me.ListBox_L7.Enabled = True
            End If
        End If

        Run.BackColor = Color.FromArgb(255, 192, 192)

    End Sub

    Private Sub ListBox_L3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox_L3.SelectedIndexChanged

        Run.BackColor = Color.FromArgb(255, 192, 192)

    End Sub

    Private Sub TextBox_I2_TextChanged(sender As Object, e As EventArgs) Handles TextBox_I2.TextChanged

        ' The text "-" alone does not tint `Run`; any other text, including an empty one, does.
        If Me.TextBox_I2.Text <> "-" Then
            Run.BackColor = Color.FromArgb(255, 192, 192)
        End If

    End Sub

    Private Sub TextBox_I3_TextChanged(sender As Object, e As EventArgs) Handles TextBox_I3.TextChanged

        If Me.TextBox_I3.Text <> "-" Then
            Run.BackColor = Color.FromArgb(255, 192, 192)
        End If

    End Sub

    Private Sub TextBox_I4_TextChanged(sender As Object, e As EventArgs) Handles TextBox_I4.TextChanged

        If Me.TextBox_I4.Text <> "-" Then
            Run.BackColor = Color.FromArgb(255, 192, 192)
        End If

    End Sub

    Private Sub Panel6_VisibleChanged(sender As Object, e As EventArgs) Handles Panel6.VisibleChanged

    End Sub

    ''' <summary>
    ''' Double-clicking the form background brings `Form1` back to the front.
    ''' </summary>
    Private Sub Form2_DoubleClick(sender As Object, e As EventArgs) Handles Me.DoubleClick

        Form1.Show()
        Form1.BringToFront()
    End Sub

    Private Sub NumericUpDown_G2_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_G2.ValueChanged

        Run.BackColor = Color.FromArgb(255, 192, 192)

    End Sub

    Private Sub Panel3_Paint(sender As Object, e As PaintEventArgs) Handles Panel3.Paint

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Panel4_Paint(sender As Object, e As PaintEventArgs) Handles Panel4.Paint

    End Sub

    Private Sub NumericUpDown_SP1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_SP1.ValueChanged

        Run.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox2.SelectedIndexChanged


    End Sub

    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick

        ' Both viewer forms are hidden first, so a previous picture window does not stay open when
        ' the new entry has no picture.
        Form9.Hide()
        Form10.Hide()
        Form9.Show()
        Form9.StartPosition = FormStartPosition.Manual
        Dim pos As Point
        pos = Me.Location
        ' `Form9` is placed 305 pixels to the right of this form's top-left corner.
        Form9.Location = pos + New Size(New Point(305, 0))

        Dim fn As String = ""
        Dim gpfn As String = ""

        Form9.Button2.Visible = True
        Form9.CheckBox1.Visible = True
        Form9.Button3.Visible = False
        Form9.Button4.Visible = False
        Form9.Button5.Visible = False
        ' Indices 0–20 each choose an output file in the current directory and a caption. Only
        ' indices 3–15 also name a picture, and `Button4` is shown for 3–16 and 18–20. With no
        ' selection, for example index −1, no file is chosen.
        If Me.ListBox2.SelectedIndex = 0 Then
            fn = CurDir & "\wsf.dat"
            Form9.TextBox1.Text = msg2_t00
        ElseIf Me.ListBox2.SelectedIndex = 1 Then
            fn = CurDir & "\wsf.out"
            Form9.TextBox1.Text = msg2_t01
        ElseIf Me.ListBox2.SelectedIndex = 2 Then
            fn = CurDir & "\wsf1.out"
            Form9.TextBox1.Text = msg2_t02
        ElseIf Me.ListBox2.SelectedIndex = 3 Then
            fn = CurDir & "\i_xy_t.out"
            Form9.TextBox1.Text = msg2_t03
            gpfn = CurDir & "\picture\2_t03.png"
            Form9.Button4.Visible = True
        ElseIf Me.ListBox2.SelectedIndex = 4 Then
            fn = CurDir & "\i_xz_t.out"
            Form9.TextBox1.Text = msg2_t04
            gpfn = CurDir & "\picture\2_t04.png"
            Form9.Button4.Visible = True
        ElseIf Me.ListBox2.SelectedIndex = 5 Then
            fn = CurDir & "\i_yz_t.out"
            Form9.TextBox1.Text = msg2_t05
            gpfn = CurDir & "\picture\2_t05.png"
            Form9.Button4.Visible = True
        ElseIf Me.ListBox2.SelectedIndex = 6 Then
            fn = CurDir & "\i_xy.out"
            Form9.TextBox1.Text = msg2_t06
            gpfn = CurDir & "\picture\2_t06.png"
            Form9.Button4.Visible = True
        ElseIf Me.ListBox2.SelectedIndex = 7 Then
            fn = CurDir & "\i_xz.out"
            Form9.TextBox1.Text = msg2_t07
            gpfn = CurDir & "\picture\2_t07.png"
            Form9.Button4.Visible = True
        ElseIf Me.ListBox2.SelectedIndex = 8 Then
            fn = CurDir & "\i_yz.out"
            Form9.TextBox1.Text = msg2_t08
            gpfn = CurDir & "\picture\2_t08.png"
            Form9.Button4.Visible = True
        ElseIf Me.ListBox2.SelectedIndex = 9 Then
            fn = CurDir & "\i_z045.out"
            Form9.TextBox1.Text = msg2_t09
            gpfn = CurDir & "\picture\2_t09.png"
            Form9.Button4.Visible = True
        ElseIf Me.ListBox2.SelectedIndex = 10 Then
            fn = CurDir & "\i_z135.out"
            Form9.TextBox1.Text = msg2_t10
            gpfn = CurDir & "\picture\2_t10.png"
            Form9.Button4.Visible = True
        ElseIf Me.ListBox2.SelectedIndex = 11 Then
            fn = CurDir & "\a_xy.out"
            Form9.TextBox1.Text = msg2_t11
            gpfn = CurDir & "\picture\2_t11.png"
            Form9.Button4.Visible = True
        ElseIf Me.ListBox2.SelectedIndex = 12 Then
            fn = CurDir & "\a_xz.out"
            Form9.TextBox1.Text = msg2_t12
            gpfn = CurDir & "\picture\2_t12.png"
            Form9.Button4.Visible = True
        ElseIf Me.ListBox2.SelectedIndex = 13 Then
            fn = CurDir & "\a_yz.out"
            Form9.TextBox1.Text = msg2_t13
            gpfn = CurDir & "\picture\2_t13.png"
            Form9.Button4.Visible = True
        ElseIf Me.ListBox2.SelectedIndex = 14 Then
            fn = CurDir & "\a_z045.out"
            Form9.TextBox1.Text = msg2_t14
            gpfn = CurDir & "\picture\2_t14.png"
            Form9.Button4.Visible = True
        ElseIf Me.ListBox2.SelectedIndex = 15 Then
            fn = CurDir & "\a_z135.out"
            Form9.TextBox1.Text = msg2_t15
            gpfn = CurDir & "\picture\2_t15.png"
            Form9.Button4.Visible = True
        ElseIf Me.ListBox2.SelectedIndex = 16 Then
            fn = CurDir & "\i_far.out"
            Form9.TextBox1.Text = msg2_t16
            Form9.Button4.Visible = True
        ElseIf Me.ListBox2.SelectedIndex = 17 Then
            fn = CurDir & "\360far.out"
            Form9.TextBox1.Text = msg2_t17
        ElseIf Me.ListBox2.SelectedIndex = 18 Then
            fn = CurDir & "\mnt.out"
            Form9.TextBox1.Text = msg2_t18
            Form9.Button4.Visible = True
        ElseIf Me.ListBox2.SelectedIndex = 19 Then
            fn = CurDir & "\flow_t.out"
            Form9.TextBox1.Text = msg2_t19
            Form9.Button4.Visible = True
        ElseIf Me.ListBox2.SelectedIndex = 20 Then
            fn = CurDir & "\flow_f.out"
            Form9.TextBox1.Text = msg2_t20
            Form9.Button4.Visible = True
        End If

        'PictureBox1の設定
        If System.IO.File.Exists(gpfn) Then

            '画像の表示
            Form10.Hide()
            Form10.Show()
            Form10.StartPosition = FormStartPosition.Manual
            pos = Form9.Location
            ' `Form10` is placed 395 pixels to the right of `Form9`.
            Form10.Location = pos + New Size(New Point(395, 0))
            Form10.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            ' The previous image is disposed only after the new one is assigned, so the picture
            ' box never refers to a disposed image.
            Dim oldImg As Image = Form10.PictureBox1.Image
            Form10.PictureBox1.Image = Bitmap.FromFile(gpfn)
            If oldImg IsNot Nothing Then oldImg.Dispose()

            ' A second stream reads the picture's size. The height keeps the aspect ratio at
            ' `Form7`'s picture width, for example width 400 with an 800×600 image gives
            ' 400×600/800 = 300, and `Form10` becomes 350 tall.
            Using gs As New IO.FileStream(gpfn, IO.FileMode.Open, IO.FileAccess.Read), bmp As Image = Drawing.Image.FromStream(gs)
                Form10.PictureBox1.Height = CInt((Form7.PictureBox1.Width * bmp.Height) / bmp.Width)
            End Using
            Form10.Height = Form10.PictureBox1.Height + 50

        Else
            Form10.PictureBox1.Height = 0
            Form10.Hide()
        End If

        ' `kfrm` is set to 2 on every double-click, before `Form9`'s text is filled.
        kfrm = 2

        Dim res As String
        Form9.TextBox3.Text = fn
        If System.IO.File.Exists(fn) Then

            Dim sr As New System.IO.StreamReader(fn)
            Dim fileInfo As System.IO.FileInfo = New System.IO.FileInfo(fn)
            ' Files above 655,710,878 bytes trigger a warning and load only their first 2000
            ' lines. On a shorter file, `ReadLine` returns Nothing past the end, which `&` joins
            ' as an empty string.
            If fileInfo.Length > 655710878 Then
                MessageBox.Show(msg1_c17, "Caution", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                res = ""
                For j = 1 To 2000
                    res = res & sr.ReadLine() & vbCrLf
                Next j
                Form9.RichTextBox1.Text = res
            Else
                Form9.RichTextBox1.Text = sr.ReadToEnd
            End If

            ' Loaded text gets a fixed 393-pixel box, while a missing file gets a zero-height one,
            ' which feeds the `Form9` height calculation below.
            Form9.RichTextBox1.Height = 393
            sr.Close()
        Else
            Form9.RichTextBox1.Text = ""
            Form9.RichTextBox1.Height = 0

        End If

        ' An empty or missing file hides `Form9`'s action buttons, including `Button4`, even when
        ' a picture was shown.
        If Form9.RichTextBox1.Text = "" Then
            Form9.Button2.Visible = False
            Form9.CheckBox1.Visible = False
            Form9.Button3.Visible = False
            Form9.Button4.Visible = False
        End If

        'スクロールバーの設定
        Call Scl9()

        ' `Form9`'s height follows its contents, for example a 60-pixel caption box plus 393 gives
        ' 528, or 135 when no file was found.
        Form9.Height = Form9.TextBox1.Height + Form9.RichTextBox1.Height + 75


    End Sub

    Private Sub ListBox2_MouseEnter(sender As Object, e As EventArgs) Handles ListBox2.MouseEnter

        Dim screenPoint As Point = Cursor.Position
        ' スクリーン座標をクライアント座標に変換する
        Dim formPoint As Point = PointToClient(screenPoint)
        Dim formPointX As Integer = formPoint.X
        Dim formPointY As Integer = formPoint.Y + 20

        ' The hint appears at the list's right edge, 20 pixels below the cursor, for 3000 ms, and
        ' the list grows to 320 pixels so more entries are visible.
        ToolTip1.Show(msg1_30, Me, ListBox2.Right, formPointY, 3000)
        ListBox2.Height = 320
    End Sub

    Private Sub ListBox2_MouseLeave(sender As Object, e As EventArgs) Handles ListBox2.MouseLeave

        ' The list shrinks back to 34 pixels, and an empty 30 ms tooltip replaces the hint shown
        ' on enter.
        ListBox2.Height = 34
        ToolTip1.Show("", Me, ListBox2.Right, 20, 30)

    End Sub

    Private Sub ListBox_L6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox_L6.SelectedIndexChanged

        Run.BackColor = Color.FromArgb(255, 192, 192)

    End Sub

End Class
