' Reads one frame of a two-dimensional grid from the line array arr into f, and can also read a
' second grid from arr1 into fg for an overlay. It then mirrors the data and finds its range, and
' maps each point to a level l (usually 0..1, stored in out) using slider-cut limits and optional
' repeated log steps. It draws either a flat colour and contour map with ticks, number labels and
' captions, or an oblique box view when BirdEye is checked. The bitmap goes to whichever of
' PictureBoxA, B or C has its label painted 255,192,192. Most results live in shared form fields
' (nx, ny, f, fd, out, fmax0 and the others), and kskp reports the outcome: 0 when drawn, 1 or 2
' when skipped. The helpers Setup1, Cnt_color, Cnt_line, H_meter, B_color and B_meter are called
' only after the sizes, f and out, and the drawing scale are set.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '編写したサブルーチン

    '断面図用カラーの算出
    '================================
    Private Sub Calc()
        ' Integer and Long counters are shared by many loops below, so each loop sets its own
        ' start value and no loop relies on a value left by an earlier one.
        Dim i, j, g0, h0, c0, k_cnt, c_cnt, h0_str, w0_str, j0 As Integer
        Dim i_int, j_int, k_int, i1_int As Long
        Dim rr, s_dbl, sss_dbl, l As Double
        Dim str1, str_xa, str_ya, str_xb, str_yb As String
        Dim count_cnt As Double
        Dim s_ini, t_ini, s_end, sx_len, sy_len As Single
        Dim x1, y1, x2, y2, x3, y3, x4, y4, sxx, syy, sex1, sey1 As Single

        Try

        ' Keeps the previous grid sizes before the header is read. If CheckBox1g (x/y swap) is
        ' checked, ny takes the old nx. These values only matter when ncnt is 0 or less, because
        ' then the header is not read again.
        k_cnt = nx
        c_cnt = ny

        If CheckBox1g.Checked = False Then
            ny = c_cnt
        Else
            ny = k_cnt
        End If

        If kread = 0 Then
            nl = (ly + 1) * (ncnt - 1)

            ' Rejects a frame whose block would run past the last index of arr. For example, ly =
            ' 100, ncnt = 3 and arr.Length = 300 give 303 > 299. kskp = 1 marks the skip, and ncnt
            ' falls back to the last accepted frame ncnt0, but never below 1.
            If (ly + 1) * ncnt > arr.Length - 1 Then
                kskp = 1
                ncnt = Math.Max(ncnt0, 1)
                Exit Sub
            End If
        Else
            ' In the other read mode the header line of each frame is looked up in nrr. Frame
            ' numbers above mcnt are refused with kskp = 2, and the textbox is reset to the
            ' restored frame number.
            nl = nrr(ncnt)

            If ncnt > mcnt - 0 Then
                kskp = 2
                ncnt = Math.Max(ncnt0, 1)
                TextBox4.Text = CStr(ncnt)
                Exit Sub
            End If
        End If

        ' Starts the timer whose elapsed time becomes tCal0 at the end.
        startCal = DateTime.Now

        '文字列の長さの計算
        Dim fnt1 As New Font(ComboBoxF.Text, Convert.ToSingle(NumericUpDown_L.Value), FontStyle.Regular)
        Dim fnt2 As New Font(ComboBoxF.Text, Convert.ToSingle(NumericUpDown_N.Value), FontStyle.Regular)
        ' This Graphics is used only to measure text. hw gets the caption height in the label font
        ' plus its height in the number font.
        myGraphics = Me.CreateGraphics()
        hw = myGraphics.MeasureString(TextBox_x.Text, fnt1).Height + myGraphics.MeasureString(TextBox_x.Text, fnt2).Height

        fnt1.Dispose()
        fnt2.Dispose()

        ' kskp is reset to 0 only after the frame-range checks pass, so an earlier Exit Sub leaves
        ' the skip code it set.
        kskp = 0
        alpha = 255

        ' An empty caption is replaced by spaces, so that later text measuring and drawing always
        ' get a non-empty string.
        If TextBox_x.Text = "" Then TextBox_x.Text = "      "
        If TextBox_y.Text = "" Then TextBox_y.Text = "      "

        'データの切り出し
        If ncnt > 0 Then

            Dim split_arr As String()
            ' The header line is split on single spaces. Runs of spaces leave empty pieces, which
            ' the loop drops. ListBox1 then holds the tokens in order: nx, ny, x width text, y
            ' width text, exponent am, offset tmin.
            split_arr = arr(nl).Trim().Split({CChar(" ")})

            ListBox1.Items.Clear()
            c0 = 0

            '分割された文字列を保存します。
            For Each temp As String In split_arr
                temp = temp.Trim()

                '空白の項目は保存しない。
                If temp <> "" Then
                    ListBox1.Items.Add(temp)
                    c0 = c0 + 1
                End If
            Next

            ' At least two tokens are needed for the two grid sizes. Otherwise the frame is
            ' refused with kskp = 2 and the last good frame number is restored.
            If c0 <= 1 Then
                kskp = 2
                ncnt = Math.Max(ncnt0 - 0, 1)
                TextBox4.Text = CStr(ncnt)
                Exit Sub
            End If

            ' When the axes are swapped, tokens 0 and 1 (the sizes) trade places, and so do tokens
            ' 2 and 3 (the widths). The rest of the code then sees the swapped layout as if it
            ' came that way from the file.
            If CheckBox1g.Checked = True Then
                str_xa = ListBox1.Items(0)
                str_ya = ListBox1.Items(1)
                ListBox1.Items(0) = str_ya
                ListBox1.Items(1) = str_xa

                If ListBox1.Items.Count > 2 Then
                    str_xb = ListBox1.Items(2)
                    str_yb = ListBox1.Items(3)
                    ListBox1.Items(2) = str_yb
                    ListBox1.Items(3) = str_xb
                End If
            End If

            ' A missing width token falls back to "1.0". A missing exponent or offset falls back
            ' to 0, so the data is then used unscaled.
            If ListBox1.Items.Count > 2 Then
                TextBox_wx.Text = CStr(ListBox1.Items(2))
            Else
                TextBox_wx.Text = "1.0"
            End If

            If ListBox1.Items.Count > 3 Then
                TextBox_wy.Text = CStr(ListBox1.Items(3))
            Else
                TextBox_wy.Text = "1.0"
            End If

            If ListBox1.Items.Count > 4 Then
                am = ListBox1.Items(4)
            Else
                am = 0.0
            End If

            If ListBox1.Items.Count > 5 Then
                tmin = ListBox1.Items(5)
            Else
                tmin = 0.0
            End If

            '(2)配列のサイズの取得
            nx = CInt(ListBox1.Items(0))
            ' The sizes come from the (possibly swapped) tokens through CInt, which rounds. ReDim
            ' then makes indices 0..nx and 0..ny, one more than the loops use, and it clears f, fd
            ' and out to zero.
            ny = CInt(ListBox1.Items(1))

            ReDim f(nx, ny), fd(nx, ny), out(nx, ny)

            'データファイルの最終行
            If kread <> 0 Then
                ' Repeats the frame-count check for the nrr read mode now that the header has been
                ' read. The restore step is the same as above.
                If ncnt > mcnt - 0 Then
                    kskp = 2
                    ncnt = Math.Max(ncnt0, 1)
                    TextBox4.Text = CStr(ncnt)
                    Exit Sub
                End If
            End If

            ' A grid needs at least two points on each axis, because colouring and contours work
            ' on cells between neighbouring points.
            If nx <= 1 Or ny <= 1 Then
                kskp = 2
                ncnt = Math.Max(ncnt0 - 0, 1)
                TextBox4.Text = CStr(ncnt)
                Exit Sub
            End If

            ' Only here is a frame accepted. ncnt0 remembers it as the frame that every later
            ' refusal falls back to.
            ncnt0 = ncnt
            TextBox4.Text = CStr(ncnt)

            '(3)初期値の設定
            Call Setup1()

            ' In normal orientation the next ny lines are rows: line j fills f(i, j) for i = 0, 1,
            ' and so on. When swapped, the next nx lines are columns. Tokens that do not parse as
            ' numbers are skipped without moving the index. Each value is stored as (v + tmin) *
            ' 10^am. For example, v = 2.5, tmin = 0.5 and am = -3 give 0.003.
            If CheckBox1g.Checked = False Then
                For j_int = 0 To ny - 1
                    nl = nl + 1
                    split_arr = arr(nl).Trim().Split({CChar(" ")})
                    i = -1

                    For Each temp As String In split_arr
                        If Double.TryParse(temp, s_dbl) Then
                            temp = (s_dbl + tmin).ToString()
                            i = i + 1
                            f(i, j_int) = Double.Parse(temp) * (10.0 ^ am)
                        End If
                    Next
                Next
            Else
                For k_int = 0 To nx - 1
                    nl = nl + 1
                    split_arr = arr(nl).Trim().Split({CChar(" ")})
                    j = -1

                    For Each temp As String In split_arr
                        If Double.TryParse(temp, s_dbl) Then
                            temp = (s_dbl + tmin).ToString()
                            j = j + 1
                            f(k_int, j) = Double.Parse(temp) * (10.0 ^ am)
                        End If
                    Next
                Next
            End If

            '(3)初期値の設定
            If path1 <> "" Then
                ' The overlay frame number comes from the active panel's frame box, but only when
                ' that panel's CheckBox6 is on. Otherwise ncnt1 keeps its previous value.
                If Label1a.BackColor = Color.FromArgb(255, 192, 192) And CheckBox6a.Checked = True Then
                    ncnt1 = CInt(TextBox7a.Text)
                ElseIf Label1b.BackColor = Color.FromArgb(255, 192, 192) And CheckBox6b.Checked = True Then
                    ncnt1 = CInt(TextBox7b.Text)
                ElseIf Label1c.BackColor = Color.FromArgb(255, 192, 192) And CheckBox6c.Checked = True Then
                    ncnt1 = CInt(TextBox7c.Text)
                End If

                ' The overlay file uses the same fixed-block layout, with ly1+1 lines per frame.
                nl1 = (ly1 + 1) * (ncnt1 - 1)

                ' If the overlay frame starts too near the end of arr1, ncnt1 is stepped back by
                ' one and nothing is read, so fg keeps its previous contents. The panel's
                ' CheckBox5 state decides what the frame box shows: Checked shows the reduced
                ' number, Indeterminate shows the number as entered (ncnt1 + 1), and Unchecked
                ' leaves the box alone.
                If nl1 >= arr1.Length() - 2 Then
                    ncnt1 = ncnt1 - 1

                    If Label1a.BackColor = Color.FromArgb(255, 192, 192) And CheckBox6a.Checked = True Then
                        If CheckBox5a.CheckState = CheckState.Checked Then
                            TextBox7a.Text = CStr(ncnt1)
                        ElseIf CheckBox5a.CheckState = CheckState.Indeterminate Then
                            TextBox7a.Text = CStr(ncnt1 + 1)
                        End If

                    ElseIf Label1b.BackColor = Color.FromArgb(255, 192, 192) And CheckBox6b.Checked = True Then
                        If CheckBox5b.CheckState = CheckState.Checked Then
                            TextBox7b.Text = CStr(ncnt1)
                        ElseIf CheckBox5b.CheckState = CheckState.Indeterminate Then
                            TextBox7b.Text = CStr(ncnt1 + 1)
                        End If

                    ElseIf Label1c.BackColor = Color.FromArgb(255, 192, 192) And CheckBox6c.Checked = True Then
                        If CheckBox5c.CheckState = CheckState.Checked Then
                            TextBox7c.Text = CStr(ncnt1)
                        ElseIf CheckBox5c.CheckState = CheckState.Indeterminate Then
                            TextBox7c.Text = CStr(ncnt1 + 1)
                        End If
                    End If

                Else
                    Dim split_arr1 As String()
                    ' The overlay header is parsed and swapped the same way as the main header.
                    ' Only tokens 4 and 5 (exponent and offset) are taken from it.
                    split_arr1 = arr1(nl1).Trim().Split({CChar(" ")})

                    ListBox1.Items.Clear()

                    '分割された文字列を保存します。
                    For Each temp As String In split_arr1
                        temp = temp.Trim()

                        '空白の項目は保存しない。
                        If temp <> "" Then
                            ListBox1.Items.Add(temp)
                        End If
                    Next

                    If CheckBox1g.Checked = True Then
                        str_xa = ListBox1.Items(0)
                        str_ya = ListBox1.Items(1)
                        ListBox1.Items(0) = str_ya
                        ListBox1.Items(1) = str_xa

                        If ListBox1.Items.Count > 2 Then
                            str_xb = ListBox1.Items(2)
                            str_yb = ListBox1.Items(3)
                            ListBox1.Items(2) = str_yb
                            ListBox1.Items(3) = str_xb
                        End If
                    End If

                    If ListBox1.Items.Count > 4 Then
                        am1 = ListBox1.Items(4)
                    Else
                        am1 = 0.0
                    End If

                    If ListBox1.Items.Count > 5 Then
                        tmin1 = ListBox1.Items(5)
                    Else
                        tmin1 = 0.0
                    End If

                    ' The overlay loops take their bounds from the fields ny1 and nx1, not from
                    ' this header's size tokens. Each value is scaled as (v + tmin1) * 10^am1.
                    If CheckBox1g.Checked = False Then
                        For j_int = 0 To ny1 - 1
                            nl1 = nl1 + 1
                            split_arr1 = arr1(nl1).Trim().Split({CChar(" ")})
                            i = -1
                            For Each temp As String In split_arr1
                                If Double.TryParse(temp, s_dbl) Then
                                    temp = (s_dbl + tmin1).ToString()
                                    i = i + 1
                                    fg(i, j_int) = Double.Parse(temp) * (10.0 ^ am1)
                                End If
                            Next
                        Next
                    Else
                        For k_int = 0 To nx1 - 1
                            nl1 = nl1 + 1
                            split_arr1 = arr1(nl1).Trim().Split({CChar(" ")})
                            j = -1
                            For Each temp As String In split_arr1
                                If Double.TryParse(temp, s_dbl) Then
                                    temp = (s_dbl + tmin1).ToString()
                                    j = j + 1
                                    fg(k_int, j) = Double.Parse(temp) * (10.0 ^ am1)
                                End If
                            Next
                        Next
                    End If

                End If
            End If
        End If

        '(11)断面図
10:
        ' Before a new bitmap is made, the image currently held by the active panel is disposed.
        ' This happens only when that panel's path box names an existing file.
        If Label1a.BackColor = Color.FromArgb(255, 192, 192) And TextBox1a.Text <> "" Then
            If System.IO.File.Exists(TextBox1a.Text) Then
                If PictureBoxA.Image IsNot Nothing Then
                    PictureBoxA.Image.Dispose()
                    PictureBoxA.Image = Nothing
                End If
            End If
        ElseIf Label1b.BackColor = Color.FromArgb(255, 192, 192) And TextBox1b.Text <> "" Then
            If System.IO.File.Exists(TextBox1b.Text) Then
                If PictureBoxB.Image IsNot Nothing Then
                    PictureBoxB.Image.Dispose()
                    PictureBoxB.Image = Nothing
                End If
            End If
        ElseIf Label1c.BackColor = Color.FromArgb(255, 192, 192) And TextBox1c.Text <> "" Then
            If System.IO.File.Exists(TextBox1c.Text) Then
                If PictureBoxC.Image IsNot Nothing Then
                    PictureBoxC.Image.Dispose()
                    PictureBoxC.Image = Nothing
                End If
            End If
        End If

        ' HScrollBar1 sets the detail level. At 50 or above, each cell is split into i1max by
        ' j1max parts; for example, 80 gives 1 + CInt(3) = 4. Below 50, nc grows instead; for
        ' example, 20 gives 1 + CInt(6) = 7, and the colour loop then steps every 6 cells. CInt
        ' rounds half to even, so 75 gives 1 + 2 = 3.
        If HScrollBar1.Value >= 50 Then
            nc = 1
            i1max = 1 + CInt((HScrollBar1.Value - 50) / 10)
            j1max = 1 + CInt((HScrollBar1.Value - 50) / 10)
        Else
            nc = 1 + CInt((50 - HScrollBar1.Value) / 5)
            i1max = 1
            j1max = 1
        End If

        ' Unless CheckBox1a is checked, the rows are reversed top to bottom. out is used as
        ' scratch space, because copying in place would overwrite rows before they are read.
        If CheckBox1a.Checked = False Then
            For j_int = 0 To ny - 1
                For i_int = 0 To nx - 1
                    out(i_int, j_int) = f(i_int, ny - 1 - j_int)
                Next
            Next

            For j_int = 0 To ny - 1
                For i_int = 0 To nx - 1
                    f(i_int, j_int) = out(i_int, j_int)
                Next
            Next
        End If

        ' CheckBox1b mirrors the columns left to right, again through out as scratch.
        If CheckBox1b.Checked = True Then
            For j_int = 0 To ny - 1
                For i_int = 0 To nx - 1
                    out(i_int, j_int) = f(nx - 1 - i_int, j_int)
                Next
            Next

            For j_int = 0 To ny - 1
                For i_int = 0 To nx - 1
                    f(i_int, j_int) = out(i_int, j_int)
                Next
            Next
        End If

        ' The extreme start values make the first data point set both the maximum and the minimum.
        fmax1 = -1.0E+30
        fmin1 = 1.0E+30

        For j_int = 0 To ny - 1
            For i_int = 0 To nx - 1
                If f(i_int, j_int) >= fmax1 Then
                    fmax1 = f(i_int, j_int)
                End If

                If f(i_int, j_int) <= fmin1 Then
                    fmin1 = f(i_int, j_int)
                End If
            Next
        Next

        TextBox2_a.Text = Format(fmax1, "0.000e+00")
        TextBox2_b.Text = Format(fmin1, "0.000e+00")

        ' With CheckBox1 on, fmax0 and fmin0 widen across frames and never shrink. With it off,
        ' they follow the current frame.
        If CheckBox1.Checked = True Then
            If fmax1 > fmax0 Then fmax0 = fmax1
            If fmin1 < fmin0 Then fmin0 = fmin1
        Else
            fmax0 = fmax1
            fmin0 = fmin1
        End If

        ' A checked CheckBox4a or CheckBox4b fixes that bound from its textbox. Otherwise the
        ' bound is this frame's extreme, while the textbox shows fmax0 or fmin0, which may be the
        ' accumulated value.
        If CheckBox4a.Checked = True Then
            fmax2 = CDbl(TextBox0_a.Text)
        Else
            fmax2 = fmax1
            TextBox0_a.Text = Format(fmax0, "0.000e+00")
        End If

        If CheckBox4b.Checked = True Then
            fmin2 = CDbl(TextBox0_b.Text)
        Else
            fmin2 = fmin1
            TextBox0_b.Text = Format(fmin0, "0.000e+00")
        End If

        ' The slider percentages cut the window [fmin2, fmax2]. The factors 1.0000001 and
        ' 0.9999999 stretch the cut slightly. For example, with range 0..10 and sliders at 100 and
        ' 0, fmax = 10.000001 and fmin = 0, so the largest value maps just below 1.
        fmax = fmin2 + (fmax2 - fmin2) * HScrollBar1a.Value / 100 * 1.0000001 '最大値
        fmin = fmin2 + (fmax2 - fmin2) * HScrollBar1b.Value / 100 * 0.9999999 '最小値
        ' fpower sums all values, and fd keeps an unnormalised copy of f. Neither is read again in
        ' this routine.
        fpower = 0.0

        For j_int = 0 To ny - 1
            For i_int = 0 To nx - 1
                fpower = fpower + f(i_int, j_int)
                fd(i_int, j_int) = f(i_int, j_int)
            Next
        Next

        For j_int = 0 To ny - 1
            For i_int = 0 To nx - 1
                ' A flat field (fmax2 = fmin2) would divide by zero, so every level is set to 0
                ' instead.
                If fmax2 = fmin2 Then
                    out(i_int, j_int) = 0.0
                Else
                    ' With CheckBox1 off, the slider-cut window is used. With it on, the full
                    ' range fmin2..fmax2 is used and the sliders are ignored. Values outside the
                    ' window give l below 0 or above 1.
                    If CheckBox1.Checked = False Then
                        l = (f(i_int, j_int) - fmin) / (fmax - fmin)
                    Else
                        l = (f(i_int, j_int) - fmin2) / (fmax2 - fmin2)
                    End If

                    If CheckBox1f.Checked = True Then l = 1.0 - l '白黒反転

                    ' Only the BirdEye view clamps l to 0..1. The flat view passes out-of-range
                    ' levels on to the colour and contour helpers unchanged.
                    If BirdEye.Checked = True Then
                        If f(i_int, j_int) >= fmax Then l = 1.0
                        If f(i_int, j_int) <= fmin Then l = 0.0
                    End If

                    ' Each pass maps l to log10(9l + 1), which keeps 0 at 0 and 1 at 1 and raises
                    ' the middle values. For example, 0.5 becomes 0.740 after one pass and 0.884
                    ' after two. The sign check applies to the value before the first pass, and l
                    ' at or below -1/9 becomes 0.
                    If CheckBox7.Checked = True Then
                        If 9.0 * l + 1.0 > 0.0 Then
                            For k_int = 1 To CLng(NumericUpDown9.Value)
                                l = Math.Log10(9.0 * l + 1.0)
                            Next
                        Else
                            l = 0.0
                        End If
                    End If

                    out(i_int, j_int) = l
                End If
            Next
        Next


        '(12)断面図
        Dim bmp As Bitmap = Nothing
        ' The bitmap takes the size of the active panel. If no label is highlighted, bmp stays
        ' Nothing, Graphics.FromImage throws, and the Catch sets kskp = 2.
        Dim gra0 As Graphics

        If Label1a.BackColor = Color.FromArgb(255, 192, 192) Then
            bmp = New Bitmap(PictureBoxA.Width, PictureBoxA.Height)
        ElseIf Label1b.BackColor = Color.FromArgb(255, 192, 192) Then
            bmp = New Bitmap(PictureBoxB.Width, PictureBoxB.Height)
        ElseIf Label1c.BackColor = Color.FromArgb(255, 192, 192) Then
            bmp = New Bitmap(PictureBoxC.Width, PictureBoxC.Height)
        End If

        gra0 = Graphics.FromImage(bmp)
        '画面をクリアする
        gra0.Clear(Color.White)

        ' dsx and dsy are the size of one cell part when a cell is split i1max by j1max times.
        dsx = deltax / i1max
        dsy = deltay / j1max

        ' The flat view comes first. The BirdEye branch further down draws its own frame, ticks
        ' and labels.
        If BirdEye.Checked = False Then

            '等高線図用カラー
            If CheckBox3.Checked = False Or (CheckBox3.Checked = True And CheckBox2.Checked = True) Then

                ' Colour is filled unless contours alone are wanted (CheckBox3 on, CheckBox2 off).
                ' The outer loops visit the corner of each cell, stepping Math.Max(nc-1, 1) cells
                ' at a time, and the inner loops visit the i1max by j1max parts of that cell.
                For h0 = 0 To ny - 2 Step Math.Max(nc - 1, 1)
                    For g0 = 0 To nx - 2 Step Math.Max(nc - 1, 1)
                        For j_int = 0 To j1max - 1
                            For i_int = 0 To i1max - 1
                                Call Cnt_color(gra0, g0, h0, i_int, j_int, rr)
                            Next
                        Next
                    Next
                Next
            End If

            '等高線図
            If CheckBox3.Checked = True Then
                Dim myColor As Color = System.Drawing.ColorTranslator.FromHtml("Black")
                Dim myPen As New Pen(myColor, Convert.ToSingle(NumericUpDown6.Value))

                ' NumericUpDown2 = N gives N-1 contour levels at k/N on the normalised scale. For
                ' example, N = 10 gives 0.1 to 0.9. Each level is traced across every cell by
                ' Cnt_line.
                For i1_int = 1 To NumericUpDown2.Value - 1
                    rr = i1_int / NumericUpDown2.Value

                    For h0 = 0 To ny - 2
                        For g0 = 0 To nx - 2
                            Call Cnt_line(gra0, myPen, g0, h0, rr)
                        Next
                    Next
                Next

                myPen.Dispose()
            End If

            ' H_meter receives rr, which after the contour loop holds the last level used.
            If CheckBox1c.Checked = True Then
                Call H_meter(gra0, rr)

            End If

            ' And binds tighter than Or, so each panel's label test pairs with its own CheckBox6. An
            ' empty path1 (no file, or one left out by Draw) draws no overlay.
            If path1 <> "" And ((Label1a.BackColor = Color.FromArgb(255, 192, 192) And CheckBox6a.Checked = True) Or Label1b.BackColor = Color.FromArgb(255, 192, 192) And CheckBox6b.Checked = True Or Label1c.BackColor = Color.FromArgb(255, 192, 192) And CheckBox6c.Checked = True) Then

                ' Overlay pass. f is overwritten with the raw overlay values. fg is then flipped
                ' like the main data, normalised into out, and finally reset from f. After this
                ' block, f and fg both hold the unflipped overlay.
                For j_int = 0 To ny - 1
                    For i_int = 0 To nx - 1
                        f(i_int, j_int) = fg(i_int, j_int)
                    Next
                Next

                If CheckBox1a.Checked = False Then
                    For j_int = 0 To ny - 1
                        For i_int = 0 To nx - 1
                            out(i_int, j_int) = fg(i_int, ny - 1 - j_int)
                        Next
                    Next

                    For j_int = 0 To ny - 1
                        For i_int = 0 To nx - 1
                            fg(i_int, j_int) = out(i_int, j_int)
                        Next
                    Next
                End If

                If CheckBox1b.Checked = True Then
                    For j_int = 0 To ny - 1
                        For i_int = 0 To nx - 1
                            out(i_int, j_int) = fg(nx - 1 - i_int, j_int)
                        Next
                    Next

                    For j_int = 0 To ny - 1
                        For i_int = 0 To nx - 1
                            fg(i_int, j_int) = out(i_int, j_int)
                        Next
                    Next
                End If

                ' fmax3 starts at 0, so the top of the overlay range is never below zero. A flat
                ' overlay gives all zeros rather than a division by zero.
                fmax3 = 0.0
                fmin3 = 1.0E+30

                For j_int = 0 To ny - 1
                    For i_int = 0 To nx - 1
                        If fg(i_int, j_int) >= fmax3 Then
                            fmax3 = fg(i_int, j_int)
                        End If

                        If fg(i_int, j_int) <= fmin3 Then
                            fmin3 = fg(i_int, j_int)
                        End If
                    Next
                Next

                For j_int = 0 To ny - 1
                    For i_int = 0 To nx - 1
                        If fmax3 = fmin3 Then
                            out(i_int, j_int) = 0.0
                        Else
                            out(i_int, j_int) = (fg(i_int, j_int) - fmin3) / (fmax3 - fmin3)
                        End If
                    Next
                Next

                For j_int = 0 To ny - 1
                    For i_int = 0 To nx - 1
                        fg(i_int, j_int) = f(i_int, j_int)
                    Next
                Next

                Dim myColor1 As Color

                ' The pen colour follows the name shown in ComboBox1. Any other text leaves
                ' myColor1 at the default Color value.
                If ComboBox1.Text = "Black" Then
                    myColor1 = System.Drawing.ColorTranslator.FromHtml("Black")
                ElseIf ComboBox1.Text = "Red" Then
                    myColor1 = System.Drawing.ColorTranslator.FromHtml("Red")
                ElseIf ComboBox1.Text = "Green" Then
                    myColor1 = System.Drawing.ColorTranslator.FromHtml("Green")
                ElseIf ComboBox1.Text = "Yellow" Then
                    myColor1 = System.Drawing.ColorTranslator.FromHtml("Yellow")
                ElseIf ComboBox1.Text = "Blue" Then
                    myColor1 = System.Drawing.ColorTranslator.FromHtml("Blue")
                ElseIf ComboBox1.Text = "White" Then
                    myColor1 = System.Drawing.ColorTranslator.FromHtml("White")
                End If

                Dim myPen1 As New Pen(myColor1, Convert.ToSingle(NumericUpDown4.Value))

                ' The overlay contours use their own level count (NumericUpDown5) and pen width
                ' (NumericUpDown4), with the same k/N levels as the main contours.
                For i1_int = 1 To NumericUpDown5.Value - 1
                    rr = i1_int / NumericUpDown5.Value

                    For h0 = 0 To ny - 2
                        For g0 = 0 To nx - 2
                            Call Cnt_line(gra0, myPen1, g0, h0, rr)
                        Next
                    Next
                Next

                myPen1.Dispose()
            End If

            Dim Pen1 As New Pen(Color.Black, 2)

            ' The frame spans from the first grid point to the last, (nx-1)*deltax by
            ' (ny-1)*deltay pixels, starting at sfx, sfy.
            s_ini = CSng(sfx)
            t_ini = CSng(sfy)
            sx_len = CSng((nx - 1) * deltax)
            sy_len = CSng((ny - 1) * deltay)

            gra0.DrawRectangle(Pen1, s_ini, t_ini, sx_len, sy_len)

            Pen1.Dispose()

            ' 軸を描写する
            Dim myPen_arrow As New Pen(Color.Black, 1)

            ' Axis marks depend on the active panel's ComboBox2 style. The three panel branches
            ' differ only in which combo box they read.
            If Label1a.BackColor = Color.FromArgb(255, 192, 192) Then
                ' The "Circl" style draws a crosshair through the centre of the wx by wy area,
                ' plus concentric ellipses spaced dx across and dy down. For example, wy = 400 and
                ' dy = 50 give Int(4) = 4 rings.
                If ComboBox2a.Text = "Circl" Then

                    gra0.DrawLine(myPen_arrow, CSng(sfx), CSng(sfy + wy / 2), CSng(CSng(sfx) + wx), CSng(sfy + wy / 2))
                    gra0.DrawLine(myPen_arrow, CSng(sfx + wx / 2), CSng(sfy), CSng(sfx + wx / 2), CSng(CSng(sfy) + wy))

                    For j_int = 1 To Int(wy / 2 / dy)
                        gra0.DrawEllipse(myPen_arrow, CSng(sfx + wx / 2 - j_int * dx), CSng(sfy + wy / 2 - j_int * dy), CSng(j_int * dx * 2), CSng(j_int * dy * 2))
                    Next

                    ' g0 and h0 are the first tick indices, chosen so that tick positions i*dx +
                    ' sx0 start near the frame edge. Int rounds down, so sx0 = -35 and dx = 50
                    ' give g0 = -Int(-0.7) = 1, and the first tick falls 15 px inside.
                    g0 = -Int(sx0 / dx)
                    h0 = -Int(sy0 / dy)
                Else
                    g0 = -Int(sx0 / dx)

                    For i_int = g0 To Int(wx / dx) + g0
                        s_ini = CSng(sfx + i_int * dx + sx0)

                        ' Ticks outside the frame are skipped, with eps0 as tolerance. CheckBox1d
                        ' turns each tick into a full-height grid line from the top edge.
                        ' Otherwise it is a 6 px mark below the bottom edge.
                        If s_ini <= sfx + sx_len + eps0 And s_ini >= sfx - eps0 Then
                            If CheckBox1d.Checked = True Then
                                t_ini = CSng(sfy)
                            Else
                                t_ini = CSng(sfy + (ny - 1) * deltay)
                            End If

                            gra0.DrawLine(myPen_arrow, s_ini, t_ini, s_ini, CSng(sfy + (ny - 1) * deltay + 6.0))
                        End If
80:
                    Next

                    h0 = -Int(sy0 / dy)

                    ' Y ticks are counted upward from the bottom edge, because screen y grows
                    ' downward. CheckBox1d again chooses between a full-width grid line and a 6 px
                    ' stub to the left.
                    For j_int = h0 To Int(wy / dy) + h0
                        s_ini = CSng(sfx - 6.0)
                        t_ini = CSng(sfy + (ny - 1) * deltay - j_int * dy - sy0)

                        If t_ini <= sfy + sy_len + eps0 And t_ini >= sfy - eps0 Then
                            If CheckBox1d.Checked = True Then
                                s_end = CSng(sfx + (nx - 1) * deltax)
                            Else
                                s_end = CSng(sfx)
                            End If

                            gra0.DrawLine(myPen_arrow, s_ini, t_ini, s_end, t_ini)
                        End If
81:
                    Next
                End If
            ElseIf Label1b.BackColor = Color.FromArgb(255, 192, 192) Then
                ' Same tick and ring drawing for panel B, using ComboBox2b.
                If ComboBox2b.Text = "Circl" Then
                    gra0.DrawLine(myPen_arrow, CSng(sfx), CSng(sfy + wy / 2), CSng(CSng(sfx) + wx), CSng(sfy + wy / 2))
                    gra0.DrawLine(myPen_arrow, CSng(sfx + wx / 2), CSng(sfy), CSng(sfx + wx / 2), CSng(CSng(sfy) + wy))

                    For j_int = 1 To Int(wy / 2 / dy)
                        gra0.DrawEllipse(myPen_arrow, CSng(sfx + wx / 2 - j_int * dx), CSng(sfy + wy / 2 - j_int * dy), CSng(j_int * dx * 2), CSng(j_int * dy * 2))
                    Next

                    g0 = -Int(sx0 / dx)
                    h0 = -Int(sy0 / dy)

                Else
                    g0 = -Int(sx0 / dx)

                    For i_int = g0 To Int(wx / dx) + g0
                        s_ini = CSng(sfx + i_int * dx + sx0)

                        If s_ini <= sfx + sx_len + eps0 And s_ini >= sfx - eps0 Then
                            If CheckBox1d.Checked = True Then
                                t_ini = CSng(sfy)
                            Else
                                t_ini = CSng(sfy + (ny - 1) * deltay)
                            End If

                            gra0.DrawLine(myPen_arrow, s_ini, t_ini, s_ini, CSng(sfy + (ny - 1) * deltay + 6.0))
                        End If
82:
                    Next

                    h0 = -Int(sy0 / dy)

                    For j_int = h0 To Int(wy / dy) + h0
                        s_ini = CSng(sfx - 6.0)
                        t_ini = CSng(sfy + (ny - 1) * deltay - j_int * dy - sy0)

                        If t_ini <= sfy + sy_len + eps0 And t_ini >= sfy - eps0 Then
                            If CheckBox1d.Checked = True Then
                                s_end = CSng(sfx + (nx - 1) * deltax)
                            Else
                                s_end = CSng(sfx)
                            End If

                            gra0.DrawLine(myPen_arrow, s_ini, t_ini, s_end, t_ini)
                        End If
83:
                    Next
                End If
            ElseIf Label1c.BackColor = Color.FromArgb(255, 192, 192) Then
                ' Same tick and ring drawing for panel C, using ComboBox2c.
                If ComboBox2c.Text = "Circl" Then
                    gra0.DrawLine(myPen_arrow, CSng(sfx), CSng(sfy + wy / 2), CSng(CSng(sfx) + wx), CSng(sfy + wy / 2))
                    gra0.DrawLine(myPen_arrow, CSng(sfx + wx / 2), CSng(sfy), CSng(sfx + wx / 2), CSng(CSng(sfy) + wy))

                    For j_int = 1 To Int(wy / 2 / dy)
                        gra0.DrawEllipse(myPen_arrow, CSng(sfx + wx / 2 - j_int * dx), CSng(sfy + wy / 2 - j_int * dy), CSng(j_int * dx * 2), CSng(j_int * dy * 2))
                    Next

                    g0 = -Int(sx0 / dx)
                    h0 = -Int(sy0 / dy)

                Else
                    g0 = -Int(sx0 / dx)

                    For i_int = g0 To Int(wx / dx) + g0
                        s_ini = CSng(sfx + i_int * dx + sx0)

                        If s_ini <= sfx + sx_len + eps0 And s_ini >= sfx - eps0 Then
                            If CheckBox1d.Checked = True Then
                                t_ini = CSng(sfy)
                            Else
                                t_ini = CSng(sfy + (ny - 1) * deltay)
                            End If

                            gra0.DrawLine(myPen_arrow, CSng(s_ini), t_ini, s_ini, CSng(sfy + (ny - 1) * deltay + 6.0))
                        End If
84:
                    Next

                    h0 = -Int(sy0 / dy)

                    For j_int = h0 To Int(wy / dy) + h0
                        s_ini = CSng(sfx - 6.0)
                        t_ini = CSng(sfy + (ny - 1) * deltay - j_int * dy - sy0)

                        If t_ini <= sfy + sy_len + eps0 And t_ini >= sfy - eps0 Then
                            If CheckBox1d.Checked = True Then
                                s_end = CSng(sfx + (nx - 1) * deltax)
                            Else
                                s_end = CSng(sfx)
                            End If

                            gra0.DrawLine(myPen_arrow, s_ini, t_ini, s_end, t_ini)
                        End If
85:
                    Next
                End If
            End If

            myPen_arrow.Dispose()

            ' Number labels use the font from ComboBoxF at size NumericUpDown_N.
            Dim fnt_X As New Font(ComboBoxF.Text, Convert.ToSingle(NumericUpDown_N.Value), FontStyle.Regular)
            myGraphics = Me.CreateGraphics()

            ' count_cnt is still 0 here, so str1 starts as "0". That text is kept whenever the
            ' decimals setting matches none of the listed values.
            str1 = count_cnt.ToString("0")

            For i_int = g0 To CInt(wx / dx) + g0
                If Label1a.BackColor = Color.FromArgb(255, 192, 192) Then
                    If CheckBox1g.Checked = False Then
                        ' The label value is sx / TextBox_ax / TextBox_1 + i * step. For example,
                        ' sx = 100, ax = 2, TextBox_1 = 10, step 0.5 and i = 3 give 6.5. A
                        ' decimals setting of 0 to 3 fixes the decimal places, so 2 gives "6.50".
                        ' The settings -1 to -3 use G1 to G3 significant digits.
                        count_cnt = sx / CDbl(TextBox_ax.Text) / CDbl(TextBox_1.Text) + i_int * CDbl(TextBox_dxa.Text)

                        If NumericUpDown_xa.Value = 0 Then
                            str1 = count_cnt.ToString("0")
                        ElseIf NumericUpDown_xa.Value = 1 Then
                            str1 = count_cnt.ToString("0.0")
                        ElseIf NumericUpDown_xa.Value = 2 Then
                            str1 = count_cnt.ToString("0.00")
                        ElseIf NumericUpDown_xa.Value = 3 Then
                            str1 = count_cnt.ToString("0.000")
                        ElseIf NumericUpDown_xa.Value = -1 Then
                            str1 = count_cnt.ToString("G1")
                        ElseIf NumericUpDown_xa.Value = -2 Then
                            str1 = count_cnt.ToString("G2")
                        ElseIf NumericUpDown_xa.Value = -3 Then
                            str1 = count_cnt.ToString("G3")
                        End If
                    Else
                        ' When the axes are swapped, the horizontal labels take the y scale, step
                        ' and decimals settings, but keep sx as their start.
                        count_cnt = sx / CDbl(TextBox_ay.Text) / CDbl(TextBox_1.Text) + i_int * CDbl(TextBox_dya.Text)

                        If NumericUpDown_ya.Value = 0 Then
                            str1 = count_cnt.ToString("0")
                        ElseIf NumericUpDown_ya.Value = 1 Then
                            str1 = count_cnt.ToString("0.0")
                        ElseIf NumericUpDown_ya.Value = 2 Then
                            str1 = count_cnt.ToString("0.00")
                        ElseIf NumericUpDown_ya.Value = 3 Then
                            str1 = count_cnt.ToString("0.000")
                        ElseIf NumericUpDown_ya.Value = -1 Then
                            str1 = count_cnt.ToString("G1")
                        ElseIf NumericUpDown_ya.Value = -2 Then
                            str1 = count_cnt.ToString("G2")
                        ElseIf NumericUpDown_ya.Value = -3 Then
                            str1 = count_cnt.ToString("G3")
                        End If
                    End If

                ElseIf Label1b.BackColor = Color.FromArgb(255, 192, 192) Then
                    If CheckBox1g.Checked = False Then
                        count_cnt = sx / CDbl(TextBox_ax.Text) / CDbl(TextBox_1.Text) + i_int * CDbl(TextBox_dxb.Text)

                        If NumericUpDown_xb.Value = 0 Then
                            str1 = count_cnt.ToString("0")
                        ElseIf NumericUpDown_xb.Value = 1 Then
                            str1 = count_cnt.ToString("0.0")
                        ElseIf NumericUpDown_xb.Value = 2 Then
                            str1 = count_cnt.ToString("0.00")
                        ElseIf NumericUpDown_xb.Value = 3 Then
                            str1 = count_cnt.ToString("0.000")
                        ElseIf NumericUpDown_xb.Value = -1 Then
                            str1 = count_cnt.ToString("G1")
                        ElseIf NumericUpDown_xb.Value = -2 Then
                            str1 = count_cnt.ToString("G2")
                        ElseIf NumericUpDown_xb.Value = -3 Then
                            str1 = count_cnt.ToString("G3")
                        End If
                    Else
                        count_cnt = sx / CDbl(TextBox_ay.Text) / CDbl(TextBox_1.Text) + i_int * CDbl(TextBox_dyb.Text)

                        If NumericUpDown_yb.Value = 0 Then
                            str1 = count_cnt.ToString("0")
                        ElseIf NumericUpDown_yb.Value = 1 Then
                            str1 = count_cnt.ToString("0.0")
                        ElseIf NumericUpDown_yb.Value = 2 Then
                            str1 = count_cnt.ToString("0.00")
                        ElseIf NumericUpDown_yb.Value = 3 Then
                            str1 = count_cnt.ToString("0.000")
                        ElseIf NumericUpDown_yb.Value = -1 Then
                            str1 = count_cnt.ToString("G1")
                        ElseIf NumericUpDown_yb.Value = -2 Then
                            str1 = count_cnt.ToString("G2")
                        ElseIf NumericUpDown_yb.Value = -3 Then
                            str1 = count_cnt.ToString("G3")
                        End If
                    End If
                ElseIf Label1c.BackColor = Color.FromArgb(255, 192, 192) Then
                    If CheckBox1g.Checked = False Then
                        count_cnt = sx / CDbl(TextBox_ax.Text) / CDbl(TextBox_1.Text) + i_int * CDbl(TextBox_dxc.Text)

                        If NumericUpDown_xc.Value = 0 Then
                            str1 = count_cnt.ToString("0")
                        ElseIf NumericUpDown_xc.Value = 1 Then
                            str1 = count_cnt.ToString("0.0")
                        ElseIf NumericUpDown_xc.Value = 2 Then
                            str1 = count_cnt.ToString("0.00")
                        ElseIf NumericUpDown_xc.Value = 3 Then
                            str1 = count_cnt.ToString("0.000")
                        ElseIf NumericUpDown_xc.Value = -1 Then
                            str1 = count_cnt.ToString("G1")
                        ElseIf NumericUpDown_xc.Value = -2 Then
                            str1 = count_cnt.ToString("G2")
                        ElseIf NumericUpDown_xc.Value = -3 Then
                            str1 = count_cnt.ToString("G3")
                        End If
                    Else
                        count_cnt = sx / CDbl(TextBox_ay.Text) / CDbl(TextBox_1.Text) + i_int * CDbl(TextBox_dyc.Text)

                        If NumericUpDown_yc.Value = 0 Then
                            str1 = count_cnt.ToString("0")
                        ElseIf NumericUpDown_yc.Value = 1 Then
                            str1 = count_cnt.ToString("0.0")
                        ElseIf NumericUpDown_yc.Value = 2 Then
                            str1 = count_cnt.ToString("0.00")
                        ElseIf NumericUpDown_yc.Value = 3 Then
                            str1 = count_cnt.ToString("0.000")
                        ElseIf NumericUpDown_yc.Value = -1 Then
                            str1 = count_cnt.ToString("G1")
                        ElseIf NumericUpDown_yc.Value = -2 Then
                            str1 = count_cnt.ToString("G2")
                        ElseIf NumericUpDown_yc.Value = -3 Then
                            str1 = count_cnt.ToString("G3")
                        End If
                    End If
                End If

                ' Labels sit 12 px below the frame and are shifted left by 0.45 of their measured
                ' width, so each one is roughly centred on its tick.
                s_ini = CSng(sfx + i_int * dx + sx0)

                If s_ini <= sfx + sx_len + eps0 And s_ini >= sfx - eps0 Then
                    hw = myGraphics.MeasureString(str1, fnt_X).Width
                    s_ini = CSng(sfx + i_int * dx - hw * 0.45 + sx0)
                    t_ini = CSng(sfy + (ny - 1) * deltay + 12.0)
                    gra0.DrawString(str1, fnt_X, Brushes.Black, s_ini, t_ini)

                End If
86:
            Next

            ' h0_str is the height of a number label plus 10 px. It is used below to place the x
            ' caption under the numbers.
            hw = myGraphics.MeasureString(str1, fnt_X).Height
            h0_str = CInt(hw + 10)

            str1 = count_cnt.ToString("0")

            ' Y labels mirror the x labels. They use sy and the y settings, or the x settings when
            ' swapped. The positions come from the same bottom-up formula as the y ticks.
            For j_int = h0 To CInt(wy / dy) + h0
                If Label1a.BackColor = Color.FromArgb(255, 192, 192) Then
                    If CheckBox1g.Checked = False Then
                        count_cnt = sy / CDbl(TextBox_ay.Text) / CDbl(TextBox_1.Text) + j_int * CDbl(TextBox_dya.Text)

                        If NumericUpDown_ya.Value = 0 Then
                            str1 = count_cnt.ToString("0")
                        ElseIf NumericUpDown_ya.Value = 1 Then
                            str1 = count_cnt.ToString("0.0")
                        ElseIf NumericUpDown_ya.Value = 2 Then
                            str1 = count_cnt.ToString("0.00")
                        ElseIf NumericUpDown_ya.Value = 3 Then
                            str1 = count_cnt.ToString("0.000")
                        ElseIf NumericUpDown_ya.Value = -1 Then
                            str1 = count_cnt.ToString("G1")
                        ElseIf NumericUpDown_ya.Value = -2 Then
                            str1 = count_cnt.ToString("G2")
                        ElseIf NumericUpDown_ya.Value = -3 Then
                            str1 = count_cnt.ToString("G3")
                        End If
                    Else
                        count_cnt = sy / CDbl(TextBox_ax.Text) / CDbl(TextBox_1.Text) + j_int * CDbl(TextBox_dxa.Text)

                        If NumericUpDown_xa.Value = 0 Then
                            str1 = count_cnt.ToString("0")
                        ElseIf NumericUpDown_xa.Value = 1 Then
                            str1 = count_cnt.ToString("0.0")
                        ElseIf NumericUpDown_xa.Value = 2 Then
                            str1 = count_cnt.ToString("0.00")
                        ElseIf NumericUpDown_xa.Value = 3 Then
                            str1 = count_cnt.ToString("0.000")
                        ElseIf NumericUpDown_xa.Value = -1 Then
                            str1 = count_cnt.ToString("G1")
                        ElseIf NumericUpDown_xa.Value = -2 Then
                            str1 = count_cnt.ToString("G2")
                        ElseIf NumericUpDown_xa.Value = -3 Then
                            str1 = count_cnt.ToString("G3")
                        End If
                    End If

                ElseIf Label1b.BackColor = Color.FromArgb(255, 192, 192) Then
                    If CheckBox1g.Checked = False Then
                        count_cnt = sy / CDbl(TextBox_ay.Text) / CDbl(TextBox_1.Text) + j_int * CDbl(TextBox_dyb.Text)

                        If NumericUpDown_yb.Value = 0 Then
                            str1 = count_cnt.ToString("0")
                        ElseIf NumericUpDown_yb.Value = 1 Then
                            str1 = count_cnt.ToString("0.0")
                        ElseIf NumericUpDown_yb.Value = 2 Then
                            str1 = count_cnt.ToString("0.00")
                        ElseIf NumericUpDown_yb.Value = 3 Then
                            str1 = count_cnt.ToString("0.000")
                        ElseIf NumericUpDown_yb.Value = -1 Then
                            str1 = count_cnt.ToString("G1")
                        ElseIf NumericUpDown_yb.Value = -2 Then
                            str1 = count_cnt.ToString("G2")
                        ElseIf NumericUpDown_yb.Value = -3 Then
                            str1 = count_cnt.ToString("G3")
                        End If
                    Else
                        count_cnt = sy / CDbl(TextBox_ax.Text) / CDbl(TextBox_1.Text) + j_int * CDbl(TextBox_dxb.Text)

                        If NumericUpDown_xb.Value = 0 Then
                            str1 = count_cnt.ToString("0")
                        ElseIf NumericUpDown_xb.Value = 1 Then
                            str1 = count_cnt.ToString("0.0")
                        ElseIf NumericUpDown_xb.Value = 2 Then
                            str1 = count_cnt.ToString("0.00")
                        ElseIf NumericUpDown_xb.Value = 3 Then
                            str1 = count_cnt.ToString("0.000")
                        ElseIf NumericUpDown_xb.Value = -1 Then
                            str1 = count_cnt.ToString("G1")
                        ElseIf NumericUpDown_xb.Value = -2 Then
                            str1 = count_cnt.ToString("G2")
                        ElseIf NumericUpDown_xb.Value = -3 Then
                            str1 = count_cnt.ToString("G3")
                        End If
                    End If
                ElseIf Label1c.BackColor = Color.FromArgb(255, 192, 192) Then
                    If CheckBox1g.Checked = False Then
                        count_cnt = sy / CDbl(TextBox_ay.Text) / CDbl(TextBox_1.Text) + j_int * CDbl(TextBox_dyc.Text)

                        If NumericUpDown_yc.Value = 0 Then
                            str1 = count_cnt.ToString("0")
                        ElseIf NumericUpDown_yc.Value = 1 Then
                            str1 = count_cnt.ToString("0.0")
                        ElseIf NumericUpDown_yc.Value = 2 Then
                            str1 = count_cnt.ToString("0.00")
                        ElseIf NumericUpDown_yc.Value = 3 Then
                            str1 = count_cnt.ToString("0.000")
                        ElseIf NumericUpDown_yc.Value = -1 Then
                            str1 = count_cnt.ToString("G1")
                        ElseIf NumericUpDown_yc.Value = -2 Then
                            str1 = count_cnt.ToString("G2")
                        ElseIf NumericUpDown_yc.Value = -3 Then
                            str1 = count_cnt.ToString("G3")
                        End If
                    Else
                        count_cnt = sy / CDbl(TextBox_ax.Text) / CDbl(TextBox_1.Text) + j_int * CDbl(TextBox_dxc.Text)

                        If NumericUpDown_xc.Value = 0 Then
                            str1 = count_cnt.ToString("0")
                        ElseIf NumericUpDown_xc.Value = 1 Then
                            str1 = count_cnt.ToString("0.0")
                        ElseIf NumericUpDown_xc.Value = 2 Then
                            str1 = count_cnt.ToString("0.00")
                        ElseIf NumericUpDown_xc.Value = 3 Then
                            str1 = count_cnt.ToString("0.000")
                        ElseIf NumericUpDown_xc.Value = -1 Then
                            str1 = count_cnt.ToString("G1")
                        ElseIf NumericUpDown_xc.Value = -2 Then
                            str1 = count_cnt.ToString("G2")
                        ElseIf NumericUpDown_xc.Value = -3 Then
                            str1 = count_cnt.ToString("G3")
                        End If
                    End If
                End If

                t_ini = CSng(sfy + (ny - 1) * deltay - j_int * dy - sy0)
                If t_ini <= sfy + sy_len + eps0 And t_ini >= sfy - eps0 Then
                    ' Each y label is right-aligned 10 px left of the frame and moved up by 0.45
                    ' of its height, so it lines up with its tick.
                    hw = myGraphics.MeasureString(str1, fnt_X).Width
                    s_ini = CSng(sfx - 10.0 - hw)
                    hw = myGraphics.MeasureString(str1, fnt_X).Height
                    t_ini = CSng(sfy + (ny - 1) * deltay - j_int * dy - hw * 0.45 - sy0)

                    gra0.DrawString(str1, fnt_X, Brushes.Black, s_ini, t_ini)
                End If
87:
            Next

            ' w0_str is the width of the last y label in the NumericUpDown_N2 font plus 15 px. It
            ' is used to push the rotated y caption clear of the numbers.
            Dim fnt_X1 As New Font(ComboBoxF.Text, Convert.ToSingle(NumericUpDown_N2.Value), FontStyle.Regular)
            hw = myGraphics.MeasureString(str1, fnt_X1).Width

            w0_str = CInt(hw + 15)

            '最大、最小値を描く
            If CheckBox1c.Checked Then
                str1 = "min   " + fmin1.ToString("0.000e+0")

                hw = myGraphics.MeasureString(str1, fnt_X1).Height
                s_ini = CSng(sfx)
                t_ini = CSng(sfy - 5.0 - hw)
                sss_dbl = CSng(t_ini - hw * 0.8)
                gra0.DrawString(str1, fnt_X1, Brushes.Black, s_ini, t_ini)

                str1 = "max  " + fmax1.ToString("0.000e+0")
                gra0.DrawString(str1, fnt_X1, Brushes.Black, s_ini, sss_dbl)

                'データカットの最大、最小値
                str1 = Format(fmin2 + (fmax2 - fmin2) * HScrollBar1a.Value / 100, "0.000e+00")

                ' The slider cut values, without the stretch factors, are drawn to the right of
                ' the area: the upper cut near the top and the lower cut 40 px below the area.
                j0 = CInt(myGraphics.MeasureString(str1, fnt_X1).Width)
                s_ini = CSng(sfx + wx + 50.0 - j0 / 2)
                t_ini = CSng(sfy - 15.0 - hw)
                gra0.DrawString(str1, fnt_X1, Brushes.Black, s_ini, t_ini)

                str1 = Format(fmin2 + (fmax2 - fmin2) * HScrollBar1b.Value / 100, "0.000e+00")
                t_ini = CSng(sfy + wy + 40.0)
                gra0.DrawString(str1, fnt_X1, Brushes.Black, s_ini, t_ini)
            End If

            ' TextBox_x and TextBox_y are made to refer to the active panel's caption boxes,
            ' swapped when CheckBox1g is checked. Reads of TextBox_x earlier in this routine went
            ' through the references left by the previous call.
            If CheckBox1g.Checked = False Then
                If Label1a.BackColor = Color.FromArgb(255, 192, 192) Then
                    TextBox_y = TextBox_ya : TextBox_x = TextBox_xa
                ElseIf Label1b.BackColor = Color.FromArgb(255, 192, 192) Then
                    TextBox_y = TextBox_yb : TextBox_x = TextBox_xb
                ElseIf Label1c.BackColor = Color.FromArgb(255, 192, 192) Then
                    TextBox_y = TextBox_yc : TextBox_x = TextBox_xc
                End If
            Else
                If Label1a.BackColor = Color.FromArgb(255, 192, 192) Then
                    TextBox_x = TextBox_ya : TextBox_y = TextBox_xa
                ElseIf Label1b.BackColor = Color.FromArgb(255, 192, 192) Then
                    TextBox_x = TextBox_yb : TextBox_y = TextBox_xb
                ElseIf Label1c.BackColor = Color.FromArgb(255, 192, 192) Then
                    TextBox_x = TextBox_yc : TextBox_y = TextBox_xc
                End If
            End If

            Dim fnt0_1 As New Font(ComboBoxF.Text, Convert.ToSingle(NumericUpDown_L.Value), FontStyle.Regular)

            myGraphics = Me.CreateGraphics()
            hw = myGraphics.MeasureString(TextBox_x.Text, fnt0_1).Width

            ' The x caption is centred under the frame, h0_str below the bottom edge, so it clears
            ' the number labels.
            s_ini = CSng(sfx + (nx - 1) * deltax / 2 - hw / 2)
            t_ini = CSng(sfy + (ny - 1) * deltay + h0_str)
            gra0.DrawString(TextBox_x.Text, fnt0_1, Brushes.Black, s_ini, t_ini)

            hw = myGraphics.MeasureString(TextBox_y.Text, fnt0_1).Height

            ' The y caption starts w0_str plus 1.2 caption heights left of the frame. Its anchor
            ' is half its width below the vertical middle, so after rotating by -90 degrees it
            ' reads bottom to top, centred on the frame.
            s_ini = CSng(sfx - w0_str - hw * 1.2)
            hw = myGraphics.MeasureString(TextBox_y.Text, fnt0_1).Width
            t_ini = CSng(sfy + (ny - 1) * deltay / 2 + hw / 2)

            gra0.TranslateTransform(s_ini, t_ini)
            gra0.RotateTransform(-90.0F)
            gra0.DrawString(TextBox_y.Text, fnt0_1, Brushes.Black, 0, 0)

            '============================================================================================
            fnt_X.Dispose()
            fnt0_1.Dispose()

        Else
            '---------------------------------------

            '---------------------------------------
            'BirdEye
            'yを反対方向にして、左下から右上にかけて配列を増加させる
            Dim coss As Double = Math.Cos(NumericUpDown8.Value * Math.PI / 180)
            ' The view angle comes from NumericUpDown8 in degrees. The cosine and sine project the
            ' grid axes onto the screen.
            Dim sinn As Double = Math.Sin(NumericUpDown8.Value * Math.PI / 180)

            Dim Pen1 As New Pen(Color.Black, 2)

            sx_len = CSng(wx)
            sy_len = CSng(wy)

            ' The base is a parallelogram. x1,y1 is its left corner, lowered by wy*sin and the
            ' wall height wz1. x2 lies along the data x direction, going down-right because screen
            ' y grows downward. x3 and x4 lie along the y direction, going up-right. For example,
            ' at 30 degrees with wx = 200 and wy = 100, x2 = x1 + 173.2 and y2 = y1 + 100, while
            ' x4 = x1 + 86.6 and y4 = y1 - 50.
            x1 = CSng(sfx - 20.0)
            y1 = CSng(sfy + sy_len * Math.Sin(NumericUpDown8.Value * Math.PI / 180) + wz1)
            x2 = x1 + sx_len * coss
            y2 = y1 + sx_len * sinn
            x3 = x2 + sy_len * coss
            y3 = y2 - sy_len * sinn
            x4 = x1 + sy_len * coss
            y4 = y1 - sy_len * sinn

            gra0.DrawLine(Pen1, x1, y1, x2, y2)
            gra0.DrawLine(Pen1, x2, y2, x3, y3)
            gra0.DrawLine(Pen1, x3, y3, x4, y4)
            gra0.DrawLine(Pen1, x4, y4, x1, y1)

            ' The two back walls are raised by wz1: their top edges run x3 to x4 and x4 to x1,
            ' with vertical edges at corners 1, 3 and 4. Corner 2 gets no vertical edge.
            gra0.DrawLine(Pen1, x3, y3 - wz1, x4, y4 - wz1)
            gra0.DrawLine(Pen1, x4, y4 - wz1, x1, y1 - wz1)

            gra0.DrawLine(Pen1, x1, y1, x1, y1 - wz1)
            gra0.DrawLine(Pen1, x3, y3, x3, y3 - wz1)
            gra0.DrawLine(Pen1, x4, y4, x4, y4 - wz1)
            Pen1.Dispose()

            ' 軸を描写する
            g0 = -Int(sx0 / dx)
            ' The first tick indices are found as in the flat view, with tick positions measured
            ' along each base edge.
            h0 = -Int(sy0 / dy)

            Dim Pen_arrow As New Pen(Color.Black, 1)

            For i_int = g0 To Int(wx / dx) + g0
                ' Each x tick starts about 8 px outside the front-left base edge. With CheckBox1d
                ' it becomes a floor line to the matching point on the back edge x4-x3, followed
                ' by a vertical line up the back wall. Otherwise it is a short stub ending at the
                ' base edge.
                sxx = CSng(x1 + (i_int * dx + sx0 - 8.0) * coss)
                syy = CSng(y1 + (i_int * dx + sx0 + 8.0) * sinn)

                If CheckBox1d.Checked = True Then
                    sex1 = CSng(x4 + (i_int * dx + sx0) * coss)
                    sey1 = CSng(y4 + (i_int * dx + sx0) * sinn)

                    ' Tick positions outside 0..wx, give or take eps0, are skipped, so lines never
                    ' leave the base.
                    If i_int * dx + sx0 > -eps0 And i_int * dx + sx0 < sx_len + eps0 Then
                        gra0.DrawLine(Pen_arrow, sxx, syy, sex1, sey1)
                    End If

                    sxx = sex1
                    syy = sey1
                    sex1 = sxx
                    sey1 = syy - wz1
                    If i_int * dx + sx0 > -eps0 And i_int * dx + sx0 < sx_len + eps0 Then
                        gra0.DrawLine(Pen_arrow, sxx, syy, sex1, sey1)
                    End If
                Else
                    sex1 = CSng(x1 + (i_int * dx + sx0) * coss)
                    sey1 = CSng(y1 + (i_int * dx + sx0) * sinn)

                    If i_int * dx + sx0 > -eps0 And i_int * dx + sx0 < sx_len + eps0 Then
                        gra0.DrawLine(Pen_arrow, sxx, syy, sex1, sey1)
                    End If
                End If
            Next

            For j_int = h0 To Int(wy / dy) + h0
                ' Y ticks work the same way along edge x2-x3, starting 8 px beyond it. The grid
                ' line runs to the matching point on edge x1-x4 and then climbs the left back wall
                ' by wz1.
                sex1 = CSng(x2 + (j_int * dy + sy0 + 8.0) * coss)
                sey1 = CSng(y2 - (j_int * dy + sy0 - 8.0) * sinn)

                If CheckBox1d.Checked = True Then
                    sxx = CSng(x1 + (j_int * dy + sy0) * coss)
                    syy = CSng(y1 - (j_int * dy + sy0) * sinn)

                    If j_int * dy + sy0 > -eps0 And j_int * dy + sy0 < sy_len + eps0 Then
                        gra0.DrawLine(Pen_arrow, sxx, syy, sex1, sey1)
                    End If

                    sex1 = sxx
                    sey1 = syy - wz1

                    If j_int * dy + sy0 > -eps0 And j_int * dy + sy0 < sy_len + eps0 Then
                        gra0.DrawLine(Pen_arrow, sxx, syy, sex1, sey1)
                    End If

                Else
                    sxx = CSng(x2 + (j_int * dy + sy0) * coss)
                    syy = CSng(y2 - (j_int * dy + sy0) * sinn)

                    If j_int * dy + sy0 > -eps0 And j_int * dy + sy0 < sy_len + eps0 Then
                        gra0.DrawLine(Pen_arrow, sxx, syy, sex1, sey1)
                    End If
                End If
            Next

            For i1_int = 1 To NumericUpDown2.Value - 1
                sxx = x1
                syy = y1 - wz1 / CSng(NumericUpDown2.Value) * i1_int
                sex1 = x4
                sey1 = y4 - wz1 / CSng(NumericUpDown2.Value) * i1_int
                gra0.DrawLine(Pen_arrow, sxx, syy, sex1, sey1)

                sxx = x3
                syy = y3 - wz1 / CSng(NumericUpDown2.Value) * i1_int
                sex1 = x4
                sey1 = y4 - wz1 / CSng(NumericUpDown2.Value) * i1_int
                gra0.DrawLine(Pen_arrow, sxx, syy, sex1, sey1)
            Next

            Pen_arrow.Dispose()

            Dim fnt_X1 As New Font(ComboBoxF.Text, Convert.ToSingle(NumericUpDown_N.Value), FontStyle.Regular)

            myGraphics = Me.CreateGraphics()

            str1 = count_cnt.ToString("0")

            ' The oblique x labels always use the panel's x scale and decimals, whatever
            ' CheckBox1g says. Each label ends at its tick point, because its measured width is
            ' subtracted.
            For i_int = g0 To CInt(wx / dx) + g0
                If Label1a.BackColor = Color.FromArgb(255, 192, 192) Then
                    count_cnt = sx / CDbl(TextBox_ax.Text) / CDbl(TextBox_1.Text) + i_int * CDbl(TextBox_dxa.Text)

                    If NumericUpDown_xa.Value = 0 Then
                        str1 = count_cnt.ToString("0")
                    ElseIf NumericUpDown_xa.Value = 1 Then
                        str1 = count_cnt.ToString("0.0")
                    ElseIf NumericUpDown_xa.Value = 2 Then
                        str1 = count_cnt.ToString("0.00")
                    ElseIf NumericUpDown_xa.Value = 3 Then
                        str1 = count_cnt.ToString("0.000")
                    ElseIf NumericUpDown_xa.Value = -1 Then
                        str1 = count_cnt.ToString("G1")
                    ElseIf NumericUpDown_xa.Value = -2 Then
                        str1 = count_cnt.ToString("G2")
                    ElseIf NumericUpDown_xa.Value = -3 Then
                        str1 = count_cnt.ToString("G3")
                    End If

                ElseIf Label1b.BackColor = Color.FromArgb(255, 192, 192) Then
                    count_cnt = sx / CDbl(TextBox_ax.Text) / CDbl(TextBox_1.Text) + i_int * CDbl(TextBox_dxb.Text)

                    If NumericUpDown_xb.Value = 0 Then
                        str1 = count_cnt.ToString("0")
                    ElseIf NumericUpDown_xb.Value = 1 Then
                        str1 = count_cnt.ToString("0.0")
                    ElseIf NumericUpDown_xb.Value = 2 Then
                        str1 = count_cnt.ToString("0.00")
                    ElseIf NumericUpDown_xb.Value = 3 Then
                        str1 = count_cnt.ToString("0.000")
                    ElseIf NumericUpDown_xb.Value = -1 Then
                        str1 = count_cnt.ToString("G1")
                    ElseIf NumericUpDown_xb.Value = -2 Then
                        str1 = count_cnt.ToString("G2")
                    ElseIf NumericUpDown_xb.Value = -3 Then
                        str1 = count_cnt.ToString("G3")
                    End If
                ElseIf Label1c.BackColor = Color.FromArgb(255, 192, 192) Then
                    count_cnt = sx / CDbl(TextBox_ax.Text) / CDbl(TextBox_1.Text) + i_int * CDbl(TextBox_dxc.Text)

                    If NumericUpDown_xc.Value = 0 Then
                        str1 = count_cnt.ToString("0")
                    ElseIf NumericUpDown_xc.Value = 1 Then
                        str1 = count_cnt.ToString("0.0")
                    ElseIf NumericUpDown_xc.Value = 2 Then
                        str1 = count_cnt.ToString("0.00")
                    ElseIf NumericUpDown_xc.Value = 3 Then
                        str1 = count_cnt.ToString("0.000")
                    ElseIf NumericUpDown_xc.Value = -1 Then
                        str1 = count_cnt.ToString("G1")
                    ElseIf NumericUpDown_xc.Value = -2 Then
                        str1 = count_cnt.ToString("G2")
                    ElseIf NumericUpDown_xc.Value = -3 Then
                        str1 = count_cnt.ToString("G3")
                    End If
                End If

                hw = myGraphics.MeasureString(str1, fnt_X1).Width
                sxx = CSng(x1 + (i_int * dx + sx0) * coss - hw)
                syy = CSng(y1 + (i_int * dx + sx0) * sinn)

                If i_int * dx + sx0 > -eps0 And i_int * dx + sx0 < sx_len + eps0 Then
                    gra0.DrawString(str1, fnt_X1, Brushes.Black, sxx, syy)
                End If
            Next

            hw = myGraphics.MeasureString(str1, fnt_X1).Height

            str1 = count_cnt.ToString("0")

            ' Y labels start at their tick point on edge x2-x3 and extend outward. They use the y
            ' settings only.
            For j_int = h0 To CInt(wy / dy) + h0
                If Label1a.BackColor = Color.FromArgb(255, 192, 192) Then
                    count_cnt = sy / CDbl(TextBox_ay.Text) / CDbl(TextBox_1.Text) + j_int * CDbl(TextBox_dya.Text)

                    If NumericUpDown_ya.Value = 0 Then
                        str1 = count_cnt.ToString("0")
                    ElseIf NumericUpDown_ya.Value = 1 Then
                        str1 = count_cnt.ToString("0.0")
                    ElseIf NumericUpDown_ya.Value = 2 Then
                        str1 = count_cnt.ToString("0.00")
                    ElseIf NumericUpDown_ya.Value = 3 Then
                        str1 = count_cnt.ToString("0.000")
                    ElseIf NumericUpDown_ya.Value = -1 Then
                        str1 = count_cnt.ToString("G1")
                    ElseIf NumericUpDown_ya.Value = -2 Then
                        str1 = count_cnt.ToString("G2")
                    ElseIf NumericUpDown_ya.Value = -3 Then
                        str1 = count_cnt.ToString("G3")
                    End If

                ElseIf Label1b.BackColor = Color.FromArgb(255, 192, 192) Then
                    count_cnt = sy / CDbl(TextBox_ay.Text) / CDbl(TextBox_1.Text) + j_int * CDbl(TextBox_dyb.Text)

                    If NumericUpDown_yb.Value = 0 Then
                        str1 = count_cnt.ToString("0")
                    ElseIf NumericUpDown_yb.Value = 1 Then
                        str1 = count_cnt.ToString("0.0")
                    ElseIf NumericUpDown_yb.Value = 2 Then
                        str1 = count_cnt.ToString("0.00")
                    ElseIf NumericUpDown_yb.Value = 3 Then
                        str1 = count_cnt.ToString("0.000")
                    ElseIf NumericUpDown_yb.Value = -1 Then
                        str1 = count_cnt.ToString("G1")
                    ElseIf NumericUpDown_yb.Value = -2 Then
                        str1 = count_cnt.ToString("G2")
                    ElseIf NumericUpDown_yb.Value = -3 Then
                        str1 = count_cnt.ToString("G3")
                    End If
                ElseIf Label1c.BackColor = Color.FromArgb(255, 192, 192) Then
                    count_cnt = sy / CDbl(TextBox_ay.Text) / CDbl(TextBox_1.Text) + j_int * CDbl(TextBox_dyc.Text)

                    If NumericUpDown_yc.Value = 0 Then
                        str1 = count_cnt.ToString("0")
                    ElseIf NumericUpDown_yc.Value = 1 Then
                        str1 = count_cnt.ToString("0.0")
                    ElseIf NumericUpDown_yc.Value = 2 Then
                        str1 = count_cnt.ToString("0.00")
                    ElseIf NumericUpDown_yc.Value = 3 Then
                        str1 = count_cnt.ToString("0.000")
                    ElseIf NumericUpDown_yc.Value = -1 Then
                        str1 = count_cnt.ToString("G1")
                    ElseIf NumericUpDown_yc.Value = -2 Then
                        str1 = count_cnt.ToString("G2")
                    ElseIf NumericUpDown_yc.Value = -3 Then
                        str1 = count_cnt.ToString("G3")
                    End If
                End If

                hw = myGraphics.MeasureString(str1, fnt_X1).Width
                sxx = CSng(x2 + (j_int * dy + sy0) * coss)
                syy = CSng(y2 - (j_int * dy + sy0) * sinn)

                If j_int * dy + sy0 > -eps0 And j_int * dy + sy0 < sy_len + eps0 Then
                    gra0.DrawString(str1, fnt_X1, Brushes.Black, sxx, syy)
                End If

            Next

            fnt_X1.Dispose()

            ' This block uses the second font size, NumericUpDown_N2, as the flat view does.
            Dim fnt_N2 As New Font(ComboBoxF.Text, Convert.ToSingle(NumericUpDown_N2.Value), FontStyle.Regular)
            hw = myGraphics.MeasureString(str1, fnt_N2).Width

            '最大、最小値を描く
            If CheckBox1c.Checked Then
                ' The min and max text sits above the middle of the left back wall's top edge,
                ' right-aligned to that point, with max one 0.8 line height higher.
                str1 = "min   " + fmin1.ToString("0.000e+0")

                hw = myGraphics.MeasureString(str1, fnt_N2).Width
                sxx = CSng((x1 + x4) / 2 - hw)

                hw = myGraphics.MeasureString(str1, fnt_N2).Height
                syy = CSng((y1 + y4) / 2 - wz1 - hw)
                sey1 = CSng(syy - hw * 0.8)
                gra0.DrawString(str1, fnt_N2, Brushes.Black, sxx, syy) 'min

                str1 = "max  " + fmax1.ToString("0.000e+0")
                gra0.DrawString(str1, fnt_N2, Brushes.Black, sxx, sey1) 'max

                'データカットの最大、最小値
                str1 = Format(fmin2 + (fmax2 - fmin2) * HScrollBar1a.Value / 100, "0.000e+00")

                hw = myGraphics.MeasureString(str1, fnt_N2).Width
                ' The slider cut values go 50 px right of corner x3: the upper cut level with the
                ' wall top, the lower cut level with the base.
                sxx = CSng(x3 + 50.0)

                hw = myGraphics.MeasureString(str1, fnt_N2).Height
                syy = CSng(y3 - wz1 - hw / 2)
                gra0.DrawString(str1, fnt_N2, Brushes.Black, sxx, syy)

                str1 = Format(fmin2 + (fmax2 - fmin2) * HScrollBar1b.Value / 100, "0.000e+00")
                sey1 = CSng(y3 - hw / 2)
                gra0.DrawString(str1, fnt_N2, Brushes.Black, sxx, sey1)
            End If

            fnt_N2.Dispose()

            '----
            For i_int = 0 To nx - 2
                ' B_color paints each cell of the surface, using x1,y1 as the projection origin.
                ' It runs after the box and labels, so it is drawn over them.
                For j_int = 0 To ny - 2
                    Call B_color(gra0, i_int, j_int, x1, y1, rr)
                Next
            Next
99:
            ' B_meter is anchored at the back-right corner x3,y3.
            If CheckBox1c.Checked = True Then
                Call B_meter(gra0, x3, y3, rr)
            End If

            ' Caption boxes are chosen the same way as in the flat view.
            If CheckBox1g.Checked = False Then
                If Label1a.BackColor = Color.FromArgb(255, 192, 192) Then
                    TextBox_y = TextBox_ya : TextBox_x = TextBox_xa
                ElseIf Label1b.BackColor = Color.FromArgb(255, 192, 192) Then
                    TextBox_y = TextBox_yb : TextBox_x = TextBox_xb
                ElseIf Label1c.BackColor = Color.FromArgb(255, 192, 192) Then
                    TextBox_y = TextBox_yc : TextBox_x = TextBox_xc
                End If
            Else
                If Label1a.BackColor = Color.FromArgb(255, 192, 192) Then
                    TextBox_x = TextBox_ya : TextBox_y = TextBox_xa
                ElseIf Label1b.BackColor = Color.FromArgb(255, 192, 192) Then
                    TextBox_x = TextBox_yb : TextBox_y = TextBox_xb
                ElseIf Label1c.BackColor = Color.FromArgb(255, 192, 192) Then
                    TextBox_x = TextBox_yc : TextBox_y = TextBox_xc
                End If
            End If

            Dim fnt0_1 As New Font(ComboBoxF.Text, Convert.ToSingle(NumericUpDown_L.Value), FontStyle.Regular)

            myGraphics = Me.CreateGraphics()
            hw = myGraphics.MeasureString(TextBox_x.Text, fnt0_1).Width

            ' The x caption starts at the midpoint of the front-left edge and is rotated a fixed
            ' +30 degrees, whatever the view angle. The transform is undone afterwards so that
            ' later drawing is not rotated.
            sxx = CSng((x1 + x2) / 2 - hw * coss)

            hw = myGraphics.MeasureString(TextBox_x.Text, fnt0_1).Height

            syy = CSng((y1 + y2) / 2)

            gra0.TranslateTransform(sxx, syy)
            gra0.RotateTransform(30.0F)
            gra0.DrawString(TextBox_x.Text, fnt0_1, Brushes.Black, 0, 0)
            gra0.RotateTransform(-30.0F)
            gra0.TranslateTransform(-sxx, -syy)

            hw = myGraphics.MeasureString(TextBox_y.Text, fnt0_1).Width
            sxx = CSng((x2 + x3) / 2)
            hw = myGraphics.MeasureString(TextBox_y.Text, fnt0_1).Height
            ' The y caption sits at the midpoint of edge x2-x3, 1.3 line heights lower, rotated
            ' -30 degrees. Its transform is left in place, because gra0 is disposed next.
            syy = CSng((y2 + y3) / 2 + hw * 1.3)

            gra0.TranslateTransform(sxx, syy)
            gra0.RotateTransform(-30.0F)
            gra0.DrawString(TextBox_y.Text, fnt0_1, Brushes.Black, 0, 0)
            fnt0_1.Dispose()
98:
        End If

        ' The Graphics is released before the bitmap is handed over. The picture box keeps the
        ' bitmap until the next call disposes it at the start.
        gra0.Dispose()

        ' The active panel and Button3 are brought to the front, so that the new image is visible
        ' with the button above it.
        If Label1a.BackColor = Color.FromArgb(255, 192, 192) Then
            PictureBoxA.BringToFront()
            Button3.BringToFront()
            PictureBoxA.Image = bmp
            PictureBoxA.Refresh()

        ElseIf Label1b.BackColor = Color.FromArgb(255, 192, 192) Then
            PictureBoxB.BringToFront()
            Button3.BringToFront()
            PictureBoxB.Image = bmp
            PictureBoxB.Refresh()

        ElseIf Label1c.BackColor = Color.FromArgb(255, 192, 192) Then
            PictureBoxC.BringToFront()
            Button3.BringToFront()
            PictureBoxC.Image = bmp
            PictureBoxC.Refresh()
        End If

        '(8)タイマーの停止
        endCal = DateTime.Now

        ' tCal0 is the elapsed time rounded to whole milliseconds, but never less than 100. For
        ' example, 253.7 ms gives 254, and 40 ms gives 100.
        tCal = endCal - startCal

        If tCal.TotalMilliseconds > 100.0 Then
            tCal0 = CInt(Format(tCal.TotalMilliseconds, "#######0"))
        Else
            tCal0 = 100
        End If

        ' (4) 例外をキャッチする.
        Catch ex As Exception
            ' Any exception, such as a textbox that CDbl cannot convert or an index past the end
            ' of arr, ends the routine with kskp = 2. Unlike the early exits above, ncnt is not
            ' restored here.
            kskp = 2
        End Try

    End Sub

    '================================
End Class
