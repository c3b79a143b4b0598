' Handles one click of the draw button: it resets the selected panel, reads the header of the
' requested step, sizes the window and picture areas, works out the scale and origin values, and
' then draws either on BackgroundWorker1 or through Calc on the UI thread. One of three panels is
' the target, marked by a pink label background and checked in order a, b, c, so the first marked
' panel wins. Form-level fields such as kread, kskp, ncnt, mcnt, nx, ny, wx, wy, sx and sy carry
' the state between this handler and Read, Read1, Setup, Setup1 and Calc. The order of steps
' matters: Setup runs before the counters are reset, Read fills arr and nrr before the header is
' parsed, and Setup1 runs only after nx and ny are known. An optional second file (path1) is read
' the same way and kept only when its grid size matches the main one.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.IO
Imports System.Linq
Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    Private Sub Button_draw_Click(sender As Object, e As EventArgs) Handles Button_draw.Click

        ' The full path of the running assembly, whose folder later gives the location of
        ' wscnt.pth.
        Dim ff As String = System.Reflection.Assembly.GetExecutingAssembly.Location
        ' The two fonts take the face named in ComboBoxF and the sizes from two spinners; they are
        ' used only to measure text height and are disposed right after.
        Dim Fn1 As New Font(ComboBoxF.Text, Convert.ToSingle(NumericUpDown_L.Value), FontStyle.Regular)
        Dim Fn2 As New Font(ComboBoxF.Text, Convert.ToSingle(NumericUpDown_N.Value), FontStyle.Regular)
        Dim k As Long, l As Integer
        Dim token As String

        ' When usb is "0", the four file-name fields get fixed patterns and are locked against
        ' editing.
        If (usb = "0") Then
            TextBox_a.Text = "i_x?.out"
            TextBox_b.Text = "i_xz_t.out"
            TextBox_c.Text = "m_x?.out"
            TextBox_d.Text = "i_far.out"
            TextBox_a.ReadOnly = True
            TextBox_b.ReadOnly = True
            TextBox_c.ReadOnly = True
            TextBox_d.ReadOnly = True

        End If
        ' With Option Strict Off this compares numerically, so "0", "0.0" and "00" all match and
        ' are replaced by "1.0"; text that is not a number throws instead.
        If TextBox_dxa.Text = 0 Then TextBox_dxa.Text = "1.0"
        If TextBox_dya.Text = 0 Then TextBox_dya.Text = "1.0"
        If TextBox_dxb.Text = 0 Then TextBox_dxb.Text = "1.0"
        If TextBox_dyb.Text = 0 Then TextBox_dyb.Text = "1.0"
        If TextBox_dxc.Text = 0 Then TextBox_dxc.Text = "1.0"
        If TextBox_dyc.Text = 0 Then TextBox_dyc.Text = "1.0"

        ' hw is the combined height of TextBox_x's text in both fonts. The margins sfx and sfy and
        ' the frame size below grow with it, so larger fonts widen the drawing frame.
        myGraphics = Me.CreateGraphics()
        hw = myGraphics.MeasureString(TextBox_x.Text, Fn1).Height + myGraphics.MeasureString(TextBox_x.Text, Fn2).Height
        Fn1.Dispose()
        Fn2.Dispose()

        Cursor.Current = Cursors.WaitCursor
        ' l is the character count of ff. Mid is 1-based, so the loop first checks position l-1
        ' and then moves left.
        l = Len(ff)
        Dim fnpath As String
        ' Scans right to left for the last separator and puts "\wscnt.pth" after the folder part.
        ' Example: "...\bin\tool.exe" gives "...\bin\wscnt.pth".
        For i As Integer = 1 To l - 1
            If Mid(ff, l - i, 1) = IO.Path.DirectorySeparatorChar Then
                fnpath = Mid(ff, 1, l - i - 1) + "\wscnt.pth"
                Exit For
            End If
        Next i
        ' fnpath is set only when the loop finds a separator.
        Wpth(fnpath)

        Me.Show()
        ' The buttons stay disabled while drawing runs. Each early return after the header loop
        ' re-enables them through EnableAllButtons.
        DisableAllButtons()
        TextBox3.SendToBack()

        ' A pink label marks the active panel. Its old bitmap is disposed before the reference is
        ' cleared, which frees the image resources instead of leaving them to finalization, and
        ' its picture box and Button3 are raised above the other controls.
        If Label1a.BackColor = Color.FromArgb(255, 192, 192) Then
            If PictureBoxA.Image IsNot Nothing Then
                PictureBoxA.BringToFront()
                Button3.BringToFront()
                PictureBoxA.Image.Dispose()
                PictureBoxA.Image = Nothing
                TextBox1a.BackColor = Color.FromName("white")
                TextBox6a.BackColor = Color.FromName("white")
            End If
        ElseIf Label1b.BackColor = Color.FromArgb(255, 192, 192) Then
            If PictureBoxB.Image IsNot Nothing Then
                PictureBoxB.BringToFront()
                Button3.BringToFront()
                PictureBoxB.Image.Dispose()
                PictureBoxB.Image = Nothing
                TextBox1b.BackColor = Color.FromName("white")
                TextBox6b.BackColor = Color.FromName("white")
            End If
        ElseIf Label1c.BackColor = Color.FromArgb(255, 192, 192) Then
            If PictureBoxC.Image IsNot Nothing Then
                PictureBoxC.BringToFront()
                Button3.BringToFront()
                PictureBoxC.Image.Dispose()
                PictureBoxC.Image = Nothing
                TextBox1c.BackColor = Color.FromName("white")
                TextBox6c.BackColor = Color.FromName("white")
            End If
        End If

        Setup()

        ' Reset before reading: kread 0 lets the loop below call Read, and mcnt 10000 caps the
        ' step index at 9999. fmax0 and fmin0 start at opposite extremes, so a running maximum or
        ' minimum started from them takes the first real value.
        kread = 0
        kbsy = 0
        ts0 = 300
        ts1 = 0
        tCal0 = 100
        kskp = 0
        kstp = 0
        mcnt = 10000
        mcnt1 = 10000
        startDt = DateTime.Now
        fmax0 = -1.0E+30
        fmin0 = +1.0E+30
        ' If the main data file is missing, kskp is set to 1 and nothing is drawn.
        If System.IO.File.Exists(path) = False Then
            kskp = 1
            Return
        End If
        nx = 0
        ny = 0

        ' The file is read only while kread is 0. The requested step maps through nrr to a header
        ' line, and the loop repeats until that line holds at least two tokens. Once the end marker
        ' is read (kread 1) the file is complete, and a shorter header ends Draw.
        Do
            If kread = 0 Then Read()
            ' TextBox4 holds the requested step. Values past the cap are written back, so entering
            ' 12000 leaves 9999 both in ncnt and in the field.
            ncnt = TextBox4.Text
            If ncnt > mcnt - 1 Then ncnt = mcnt - 1 : TextBox4.Text = ncnt
            nl = nrr(ncnt)
            Dim str() As String

            ' Splitting on single spaces leaves empty entries for runs of spaces, and the
            ' trim-and-skip drops them. For example, "  20   30 1.5" gives the tokens 20, 30 and
            ' 1.5, so k is 3.
            str = arr(nl).Trim.Split(CChar(" "))
            ListBox1.Items.Clear()
            k = 0
            For Each token In str
                token = token.Trim()
                If token <> "" Then
                    ListBox1.Items.Add(token)
                    k += 1
                End If
            Next token
            ' When the file is complete and the header still has too few tokens, the step is
            ' restored from TextBox4 and Draw ends without changing the grid.
            If k <= 1 And kread = 1 Then ncnt = TextBox4.Text : EnableAllButtons() : Return
        Loop Until k > 1 Or ncnt >= mcnt

        ' ly takes the second token before any swap, so it keeps the file's original order even
        ' when CheckBox1g transposes the axes.
        ly = CInt(ListBox1.Items(1))
        ' CheckBox1g transposes the grid. It swaps the first two tokens and, when at least four
        ' are present, the third and fourth as well. For example, "20 30 1.5 2.0" becomes nx 30,
        ' ny 20, TextBox_wx "2.0" and TextBox_wy "1.5".
        If CheckBox1g.Checked = True Then
            Dim y As String
            y = ListBox1.Items(0)
            ListBox1.Items(0) = ListBox1.Items(1)
            ListBox1.Items(1) = y
            If ListBox1.Items.Count > 3 Then
                y = ListBox1.Items(2)
                ListBox1.Items(2) = ListBox1.Items(3)
                ListBox1.Items(3) = y
            End If
        End If
        ' Headers with only two tokens get 1.0 for both widths. The fifth and sixth tokens, am and
        ' tmin, default to 0 when they are missing.
        If ListBox1.Items.Count > 2 Then
            TextBox_wx.Text = ListBox1.Items(2)
        Else
            TextBox_wx.Text = "1.0"
        End If
        If ListBox1.Items.Count > 3 Then
            TextBox_wy.Text = ListBox1.Items(3)
        Else
            TextBox_wy.Text = "1.0"
        End If
        If ListBox1.Items.Count > 4 Then
            am = CDbl(ListBox1.Items(4))
        Else
            am = 0
        End If
        If ListBox1.Items.Count > 5 Then
            tmin = CDbl(ListBox1.Items(5))
        Else
            tmin = 0
        End If
        nx = CInt(ListBox1.Items(0))
        ny = CInt(ListBox1.Items(1))
        ' A grid needs at least two cells per axis, so a 1×N or N×1 header ends Draw with the step
        ' restored.
        If nx <= 1 Or ny <= 1 Then
            ncnt = TextBox4.Text
            EnableAllButtons()
            Return
        End If

        Setup1()
        ' wx and wy are read after Setup1. If either is zero, nothing can be laid out, so Draw
        ' stops and ncnt falls back to ncnt0 with a floor of 1; for example, an ncnt0 of 0 gives
        ' 1.
        If wx * wy = 0 Then kskp = 1 : ncnt = Math.Max(ncnt0, 1) : EnableAllButtons() : Return
        TextBoxP1.Text = 0
        TextBoxP2.Text = 0

        ' Flat layout: the frame is the plot size plus margins. For example, with hw 30, wx 400
        ' and wy 300, sfx is 120 and sfy is 45, so frmw is 400+228=628 and frmh is 300+90+25=415.
        If BirdEye.Checked = False Then
            sfx = 100 + hw / 1.5
            sfy = 15 + hw
            frmw = wx + 1.9 * sfx
            frmh = wy + 2 * sfy + 25
        Else
            ' Bird's-eye layout: NumericUpDown8 is an angle in degrees applied to the combined
            ' plot extent wx+wy, and wz1 adds vertical room scaled by NumericUpDown7 and sz. For
            ' example, at 30° with wx+wy 700, the width gets about 606 and the height gets 350
            ' plus wz1.
            sfx = 90 + hw / 2 * sz
            sfy = 40
            wz1 = NumericUpDown7.Value * 10 * sz
            frmw = (wx + wy) * Math.Cos(NumericUpDown8.Value * Math.PI / 180) + hw + 1.9 * sfx
            frmh = (wx + wy) * Math.Sin(NumericUpDown8.Value * Math.PI / 180) + wz1 + hw + 1.5 * sfy
        End If

        ' With CheckBox4 set, the window is capped at 1200 wide and fixed at 820 high, with 420
        ' pixels kept for the controls; the drawing panel fills the rest and TextBox3 sits 15
        ' pixels inside it.
        If CheckBox4.Checked = True Then
            Me.Width = CInt(Math.Min(frmw + 420, 1200))
            Me.Height = 820
            Panel_P.Width = Me.Width - 420
            Panel_P.Height = Me.Height - 40
            TextBox3.Width = Panel_P.Width - 15
            TextBox3.Height = Panel_P.Height - 15

            ' kud 1 marks a zoom change. Both scroll positions are scaled by vud1/vud0 so the view
            ' keeps its relative place; for example, a scroll of 100 with vud0 1 and vud1 2
            ' becomes 200. vud0 then takes the new spinner value, so the next zoom scales from
            ' here.
            If kud = 1 Then
                Panel_P.VerticalScroll.Value = CInt(Panel_P.VerticalScroll.Value * vud1 / vud0)
                Panel_P.HorizontalScroll.Value = CInt(Panel_P.HorizontalScroll.Value * vud1 / vud0)
                Button3.Top = 0
                Button3.Left = 0
                Panel_P.Refresh()
                kud = 0
                vud0 = NumericUpDown1.Value
            End If

        Else
            ' Without CheckBox4, the panel grows with the frame up to 1600 wide, and the
            ' transposed view may exceed that cap. When Button3 reads "u", the form leaves 400
            ' pixels for the controls and is at least 820 high; otherwise the panel comes to the
            ' front and the form fits it.
            Panel_P.Width = CInt(Math.Min(frmw + 20, 1600))
            Panel_P.Height = CInt(frmh + 20)
            If CheckBox1g.Checked = True Then
                If frmw > 1600 Then Panel_P.Width = CInt(frmw)
            End If

            If Button3.Text = "u" Then
                Me.Width = Panel_P.Width + 400
                Me.Height = Math.Max(Panel_P.Height + 20, 820)
            Else
                Panel_P.BringToFront()
                Me.Width = Panel_P.Width
                Me.Height = Panel_P.Height + 20
            End If
        End If
        TextBoxP3.Text = CStr(frmw)
        TextBoxP4.Text = CStr(frmh)
        ' All three picture boxes and TextBox3 take the full frame size, so a frame larger than
        ' the panel is reached by scrolling.
        PictureBoxA.Width = CInt(frmw)
        PictureBoxA.Height = CInt(frmh)
        PictureBoxB.Width = CInt(frmw)
        PictureBoxB.Height = CInt(frmh)
        PictureBoxC.Width = CInt(frmw)
        PictureBoxC.Height = CInt(frmh)
        TextBox3.Width = CInt(frmw)
        TextBox3.Height = CInt(frmh)
        Me.Show()
        Dim csize As Size = Me.ClientSize

        ' Scale is the panel factor × the axis factor (TextBox_ax or TextBox_ay) × the global
        ' factor TextBox_1. The offset sx0 adds nothing when unchecked, half the width when
        ' checked, and the full width when indeterminate. For example, with 2 × 1.5 × 1 and wx
        ' 400, sx is 3 and the checked sx0 is 203.
        If CheckBox1g.Checked = False Then
            If Label1a.BackColor = Color.FromArgb(255, 192, 192) Then
                If CheckBox4xa.CheckState = CheckState.Checked Then
                    sx = CDbl(TextBox_sxa.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
                    sx0 = CDbl(TextBox_sxa.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text) + wx / 2
                ElseIf CheckBox4xa.CheckState = CheckState.Unchecked Then
                    sx = CDbl(TextBox_sxa.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
                    sx0 = CDbl(TextBox_sxa.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
                Else
                    sx = CDbl(TextBox_sxa.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
                    sx0 = CDbl(TextBox_sxa.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text) + wx
                End If
                If CheckBox4ya.CheckState = CheckState.Checked Then
                    sy = CDbl(TextBox_sya.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
                    sy0 = CDbl(TextBox_sya.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text) + wy / 2
                ElseIf CheckBox4ya.CheckState = CheckState.Unchecked Then
                    sy = CDbl(TextBox_sya.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
                    sy0 = CDbl(TextBox_sya.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
                Else
                    sy = CDbl(TextBox_sya.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
                    sy0 = CDbl(TextBox_sya.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text) + wy
                End If
            ElseIf Label1b.BackColor = Color.FromArgb(255, 192, 192) Then
                If CheckBox4xb.CheckState = CheckState.Checked Then
                    sx = CDbl(TextBox_sxb.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
                    sx0 = CDbl(TextBox_sxb.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text) + wx / 2
                ElseIf CheckBox4xb.CheckState = CheckState.Unchecked Then
                    sx = CDbl(TextBox_sxb.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
                    sx0 = CDbl(TextBox_sxb.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
                Else
                    sx = CDbl(TextBox_sxb.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
                    sx0 = CDbl(TextBox_sxb.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text) + wx
                End If
                If CheckBox4yb.CheckState = CheckState.Checked Then
                    sy = CDbl(TextBox_syb.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
                    sy0 = CDbl(TextBox_syb.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text) + wy / 2
                ElseIf CheckBox4yb.CheckState = CheckState.Unchecked Then
                    sy = CDbl(TextBox_syb.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
                    sy0 = CDbl(TextBox_syb.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
                Else
                    sy = CDbl(TextBox_syb.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
                    sy0 = CDbl(TextBox_syb.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text) + wy
                End If
            ElseIf Label1c.BackColor = Color.FromArgb(255, 192, 192) Then
                If CheckBox4xc.CheckState = CheckState.Checked Then
                    sx = CDbl(TextBox_sxc.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
                    sx0 = CDbl(TextBox_sxc.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text) + wx / 2
                ElseIf CheckBox4xc.CheckState = CheckState.Unchecked Then
                    sx = CDbl(TextBox_sxc.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
                    sx0 = CDbl(TextBox_sxc.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
                Else
                    sx = CDbl(TextBox_sxc.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
                    sx0 = CDbl(TextBox_sxc.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text) + wx
                End If
                If CheckBox4yc.CheckState = CheckState.Checked Then
                    sy = CDbl(TextBox_syc.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
                    sy0 = CDbl(TextBox_syc.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text) + wy / 2
                ElseIf CheckBox4yc.CheckState = CheckState.Unchecked Then
                    sy = CDbl(TextBox_syc.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
                    sy0 = CDbl(TextBox_syc.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
                Else
                    sy = CDbl(TextBox_syc.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
                    sy0 = CDbl(TextBox_syc.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text) + wy
                End If
            End If
        Else
            If Label1a.BackColor = Color.FromArgb(255, 192, 192) Then
                If CheckBox4xa.CheckState = CheckState.Checked Then
                    sy = CDbl(TextBox_sxa.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
                    sy0 = CDbl(TextBox_sxa.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text) + wy / 2
                ElseIf CheckBox4xa.CheckState = CheckState.Unchecked Then
                    sy = CDbl(TextBox_sxa.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
                    sy0 = CDbl(TextBox_sxa.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
                Else
                    sy = CDbl(TextBox_sxa.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
                    sy0 = CDbl(TextBox_sxa.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text) + wy
                End If
                If CheckBox4ya.CheckState = CheckState.Checked Then
                    sx = CDbl(TextBox_sya.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
                    sx0 = CDbl(TextBox_sya.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text) + wx / 2
                ElseIf CheckBox4ya.CheckState = CheckState.Unchecked Then
                    sx = CDbl(TextBox_sya.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
                    sx0 = CDbl(TextBox_sya.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
                Else
                    sx = CDbl(TextBox_sya.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
                    sx0 = CDbl(TextBox_sya.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text) + wx
                End If
            ElseIf Label1b.BackColor = Color.FromArgb(255, 192, 192) Then
                If CheckBox4xb.CheckState = CheckState.Checked Then
                    sy = CDbl(TextBox_sxb.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
                    sy0 = CDbl(TextBox_sxb.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text) + wy / 2
                ElseIf CheckBox4xb.CheckState = CheckState.Unchecked Then
                    sy = CDbl(TextBox_sxb.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
                    sy0 = CDbl(TextBox_sxb.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
                Else
                    sy = CDbl(TextBox_sxb.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
                    sy0 = CDbl(TextBox_sxb.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text) + wy
                End If
                If CheckBox4yb.CheckState = CheckState.Checked Then
                    sx = CDbl(TextBox_syb.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
                    sx0 = CDbl(TextBox_syb.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text) + wx / 2
                ElseIf CheckBox4yb.CheckState = CheckState.Unchecked Then
                    sx = CDbl(TextBox_syb.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
                    sx0 = CDbl(TextBox_syb.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
                Else
                    sx = CDbl(TextBox_syb.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
                    sx0 = CDbl(TextBox_syb.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text) + wx
                End If
            ElseIf Label1c.BackColor = Color.FromArgb(255, 192, 192) Then
                If CheckBox4xc.CheckState = CheckState.Checked Then
                    sy = CDbl(TextBox_sxc.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
                    sy0 = CDbl(TextBox_sxc.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text) + wy / 2
                ElseIf CheckBox4xc.CheckState = CheckState.Unchecked Then
                    sy = CDbl(TextBox_sxc.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
                    sy0 = CDbl(TextBox_sxc.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
                Else
                    sy = CDbl(TextBox_sxc.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text)
                    sy0 = CDbl(TextBox_sxc.Text) * CDbl(TextBox_ax.Text) * CDbl(TextBox_1.Text) + wy
                End If
                If CheckBox4yc.CheckState = CheckState.Checked Then
                    sx = CDbl(TextBox_syc.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
                    sx0 = CDbl(TextBox_syc.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text) + wx / 2
                ElseIf CheckBox4yc.CheckState = CheckState.Unchecked Then
                    sx = CDbl(TextBox_syc.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
                    sx0 = CDbl(TextBox_syc.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
                Else
                    sx = CDbl(TextBox_syc.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text)
                    sx0 = CDbl(TextBox_syc.Text) * CDbl(TextBox_ay.Text) * CDbl(TextBox_1.Text) + wx
                End If
            End If
        End If
        ' path1 names an optional comparison file. Its step comes from the active panel's TextBox7
        ' only when that panel's CheckBox6 is checked; otherwise ncnt1 keeps its previous value.
        ' It is capped at mcnt1-1 just as the main step is.
        If path1 <> "" Then
            Do
                Call Read1()
                If Label1a.BackColor = Color.FromArgb(255, 192, 192) And CheckBox6a.Checked = True Then
                    ncnt1 = TextBox7a.Text
                ElseIf Label1b.BackColor = Color.FromArgb(255, 192, 192) And CheckBox6b.Checked = True Then
                    ncnt1 = TextBox7b.Text
                ElseIf Label1c.BackColor = Color.FromArgb(255, 192, 192) And CheckBox6c.Checked = True Then
                    ncnt1 = TextBox7c.Text
                End If
                If ncnt1 > mcnt1 - 1 Then
                    ncnt1 = mcnt1 - 1
                    If Label1a.BackColor = Color.FromArgb(255, 192, 192) And CheckBox6a.Checked = True Then
                        TextBox7a.Text = ncnt1
                    ElseIf Label1b.BackColor = Color.FromArgb(255, 192, 192) And CheckBox6b.Checked = True Then
                        TextBox7b.Text = ncnt1
                    ElseIf Label1c.BackColor = Color.FromArgb(255, 192, 192) And CheckBox6c.Checked = True Then
                        TextBox7c.Text = ncnt1
                    End If
                End If
                nl = nrr1(ncnt1)
                Dim str() As String

                str = arr1(nl).Trim.Split(CChar(" "))
                ListBox1.Items.Clear()
                k = 0
                For Each token In str
                    token = token.Trim()
                    If token <> "" Then
                        ListBox1.Items.Add(token)
                        k += 1
                    End If
                Next token
                ' Read1 reads the file once and does not wait, so a header with fewer than two
                ' tokens leaves the comparison out, as a grid under two cells does below.
                If k <= 1 Then path1 = "" : Exit Do
            Loop Until k > 1 Or ncnt1 >= mcnt1
        End If
        ' As with ly, ly1 takes the second token before the swap. The fifth and sixth tokens
        ' default to 0.
        If path1 <> "" Then
            ly1 = CInt(ListBox1.Items(1))
            If CheckBox1g.Checked = True Then
                Dim y As String
                y = ListBox1.Items(0)
                ListBox1.Items(0) = ListBox1.Items(1)
                ListBox1.Items(1) = y
                If ListBox1.Items.Count > 3 Then
                    y = ListBox1.Items(2)
                    ListBox1.Items(2) = ListBox1.Items(3)
                    ListBox1.Items(3) = y
                End If
            End If
            If ListBox1.Items.Count > 4 Then
                am1 = CDbl(ListBox1.Items(4))
            Else
                am1 = 0
            End If
            If ListBox1.Items.Count > 5 Then
                tmin1 = CDbl(ListBox1.Items(5))
            Else
                tmin1 = 0
            End If
            nx1 = CInt(ListBox1.Items(0))
            ny1 = CInt(ListBox1.Items(1))
            ' A comparison grid of a different size is dropped: path1 is cleared, msg_c5 is shown,
            ' and the panel's CheckBox6 is cleared so the next draw does not try again. For
            ' example, a 20×30 main grid with a 20×31 comparison grid is rejected.
            If nx1 <> nx Or ny1 <> ny Then
                path1 = ""
                MessageBox.Show(msg_c5, "Caution", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                If Label1a.BackColor = Color.FromArgb(255, 192, 192) And CheckBox6a.Checked = True Then
                    CheckBox6a.Checked = False
                ElseIf Label1b.BackColor = Color.FromArgb(255, 192, 192) And CheckBox6b.Checked = True Then
                    CheckBox6b.Checked = False
                ElseIf Label1c.BackColor = Color.FromArgb(255, 192, 192) And CheckBox6c.Checked = True Then
                    CheckBox6c.Checked = False
                End If
            Else
                If nx1 <= 1 Or ny1 <= 1 Then
                    path1 = ""
                Else
                    ' VB upper bounds are inclusive, so fg spans 0..nx1 by 0..ny1. ReDim without
                    ' Preserve discards any earlier contents.
                    ReDim fg(nx1, ny1)
                End If
            End If
        End If
        ' With CheckBox1 set, drawing goes to BackgroundWorker1 with an argument of 100000. Unless
        ' CheckBox4a is set, fmax1 and fmin1 are first shown in "0.000e+00" form (12345.6 appears
        ' as "1.235e+04"), and Refresh paints them before the worker starts.
        If CheckBox1.Checked = True Then
            If CheckBox4a.Checked = False Then
                TextBox2_a.Text = Format(fmax1, "0.000e+00")
                TextBox2_a.Refresh()
                TextBox2_b.Text = Format(fmin1, "0.000e+00")
                TextBox2_b.Refresh()
            End If
            BackgroundWorker1.RunWorkerAsync(100000)
        Else
            ' On the synchronous path, ncnt0 keeps the starting step and the active panel's
            ' TextBox4 field mirrors it. With comparison on, CheckBox5 picks the comparison step:
            ' checked uses the same step, indeterminate uses the next one, and unchecked leaves it
            ' alone. For example, step 7 gives 7 or 8.
            ncnt0 = TextBox4.Text
            ncnt = TextBox4.Text
            If Label1a.BackColor = Color.FromArgb(255, 192, 192) Then
                TextBox4a.Text = TextBox4.Text
                If CheckBox6a.Checked = True Then
                    If CheckBox5a.CheckState = CheckState.Checked Then
                        TextBox7a.Text = TextBox4a.Text
                    ElseIf CheckBox5a.CheckState = CheckState.Indeterminate Then
                        TextBox7a.Text = CDbl(TextBox4a.Text) + 1
                    End If
                End If
            ElseIf Label1b.BackColor = Color.FromArgb(255, 192, 192) Then
                TextBox4b.Text = TextBox4.Text
                If CheckBox6b.Checked = True Then
                    If CheckBox5b.CheckState = CheckState.Checked Then
                        TextBox7b.Text = TextBox4b.Text
                    ElseIf CheckBox5b.CheckState = CheckState.Indeterminate Then
                        TextBox7b.Text = CDbl(TextBox4b.Text) + 1
                    End If
                End If
            ElseIf Label1c.BackColor = Color.FromArgb(255, 192, 192) Then
                TextBox4c.Text = TextBox4.Text
                If CheckBox6c.Checked = True Then
                    If CheckBox5c.CheckState = CheckState.Checked Then
                        TextBox7c.Text = TextBox4c.Text
                    ElseIf CheckBox5c.CheckState = CheckState.Indeterminate Then
                        TextBox7c.Text = CDbl(TextBox4c.Text) + 1
                    End If
                End If
            End If
            Calc()

            If kskp = 1 Then TextBox4.Refresh()
            ' The mirroring runs again after Calc, so the panel fields follow whatever TextBox4
            ' holds once drawing is done. CheckState <> Unchecked here covers the same states as
            ' Checked = True above.
            If Label1a.BackColor = Color.FromArgb(255, 192, 192) Then
                TextBox4a.Text = TextBox4.Text
                If CheckBox6a.CheckState <> CheckState.Unchecked Then
                    If CheckBox5a.CheckState = CheckState.Checked Then
                        TextBox7a.Text = TextBox4a.Text
                    ElseIf CheckBox5a.CheckState = CheckState.Indeterminate Then
                        TextBox7a.Text = CDbl(TextBox4a.Text) + 1
                    End If
                End If
            ElseIf Label1b.BackColor = Color.FromArgb(255, 192, 192) Then
                TextBox4b.Text = TextBox4.Text
                If CheckBox6b.CheckState <> CheckState.Unchecked Then
                    If CheckBox5b.CheckState = CheckState.Checked Then
                        TextBox7b.Text = TextBox4b.Text
                    ElseIf CheckBox5b.CheckState = CheckState.Indeterminate Then
                        TextBox7b.Text = CDbl(TextBox4b.Text) + 1
                    End If
                End If
            ElseIf Label1c.BackColor = Color.FromArgb(255, 192, 192) Then
                TextBox4c.Text = TextBox4.Text
                If CheckBox6c.CheckState <> CheckState.Unchecked Then
                    If CheckBox5c.CheckState = CheckState.Checked Then
                        TextBox7c.Text = TextBox4c.Text
                    ElseIf CheckBox5c.CheckState = CheckState.Indeterminate Then
                        TextBox7c.Text = CDbl(TextBox4c.Text) + 1
                    End If
                End If
            End If
            EnableAllButtons()
        End If
        ' The draw button's colours and the cursor are restored on both drawing paths; the early
        ' returns above skip this step.
        Button_draw.ForeColor = Color.Black
        Button_draw.BackColor = SystemColors.Control
        Cursor.Current = Cursors.Default
    End Sub

End Class
