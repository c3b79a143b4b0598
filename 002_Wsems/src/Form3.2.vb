' Builds a fixed-width parameter file from this form's and Form1's inputs, runs wsr.exe on it, and
' lets a saved parameter file be loaded back into the controls. Run_Click writes wsr.dat in
' Shift-JIS, starts wsr.exe with a plane (xz or yz) and a scale step, and polls the process while
' showing elapsed seconds. It then calls Wsems_pth and writes the same parameters to wsr_ems.dat.
' Transfer_Click reads that layout back by line position, then picks the available plane from
' whether Form1's A1 and A2 values are zero. The two EnabledChanged handlers keep a plane
' selected, and the double-click handlers show help text and a picture in Form7.
Imports System.IO
Imports System.Text

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    Private Sub Run_Click(sender As Object, e As EventArgs) Handles Run.Click

        ' The run is refused while any of Form1's four lists is disabled; the user only sees
        ' msg1_c11 and nothing is written.
        If Form1.HScrolledListBox_M.Enabled = False Or
           Form1.HScrolledListBox_B.Enabled = False Or
           Form1.HScrolledListBox_F.Enabled = False Or
           Form1.HScrolledListBox_L.Enabled = False Then
            Dim ret As DialogResult = MessageBox.Show(msg1_c11, "Caution", MessageBoxButtons.OK)
            Exit Sub
        End If

        ' kcg = 1 marks a pending check pass. The Check routines run in the fixed order M, B, F,
        ' L, F, M, and kcg is cleared so they run only once until kcg is set again elsewhere.
        If kcg = 1 Then
            Call Check_M()
            Call Check_B()
            Call Check_F()
            Call Check_L()
            Call Check_F()
            Call Check_M()
            kcg = 0
        End If

        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        Call Sa_check()

        Dim st As Long
        Dim pid As Long
        Dim ret2 As Long
        Dim exitcode As Long

        Dim t_max As Single
        Dim fn2 As String
        Dim str1, str2, str3, str4, str5, str6, str7, str8 As String
        Dim wfile As String
        Dim sw As StreamWriter
        Dim tk, xk As Single

        ' When kst is 1, nothing is written or launched; only the help forms are hidden and
        ' Sa_check runs.
        If kst <> 1 Then
            Cursor.Current = Cursors.WaitCursor

            ' The start time feeds the elapsed-seconds display in the polling loop below.
            Dim dtm1 As DateTime = DateTime.Now

            ' The draw button stays disabled for the whole run and comes back either in the Catch
            ' below or after wsr_ems.dat is written.
            Form1.Button_draw.Enabled = False

            fn2 = CurDir + "\wsr.dat"
            Path.GetFileName(fn2)
            ' False overwrites any existing wsr.dat instead of appending.
            sw = New StreamWriter(fn2, False, System.Text.Encoding.GetEncoding("shift_jis"))
            Try

            ' Layout is a title line, then five pairs of a "*" column-header line and a data row,
            ' then sa0. Transfer_Click reads the rows back by these positions, so the order of
            ' lines must not change.
            str8 = "** wsr.dat"
            wfile = str8

            str8 = "*       hm       trc        wb(um)   kfl(0,1)  kot       ity"
            wfile = wfile & vbCrLf & str8

            str1 = TextBox_G1.Text
            ' "##0.0###" always gives at least one decimal and at most four. For example, 2
            ' becomes "2.0" and 0.123456 becomes "0.1235". CSng throws on empty or non-numeric
            ' text, which closes wsr.dat, gives the draw button back and ends the click handler.
            str1 = CSng(str1).ToString("##0.0###").Trim
            str2 = TextBox_G2.Text
            str2 = CSng(str2).ToString("##0.0###").Trim
            str3 = TextBox_G3.Text
            str3 = CSng(str3).ToString("##0.0###").Trim
            ' SelectedIndex is turned into text implicitly; -1 (nothing selected) is written as 0.
            str4 = ListBox_G4.SelectedIndex
            If str4 = "-1" Then
                str4 = "0"
            End If
            str4 = CInt(str4).ToString("0").Trim
            str5 = NumericUpDown_G5.Text
            str5 = CInt(str5).ToString("#0").Trim
            str6 = ListBox_G6.SelectedIndex
            If str6 = "-1" Then
                str6 = "0"
            End If
            str6 = CInt(str6).ToString("0").Trim

            ' Each field is right-aligned in a 10-character column, so "2.0" becomes seven spaces
            ' and "2.0". Longer values are not cut and push later columns right.
            str7 = str1.PadLeft(10) &
                   str2.PadLeft(10) &
                   str3.PadLeft(10) &
                   str4.PadLeft(10) &
                   str5.PadLeft(10) &
                   str6.PadLeft(10)
            wfile = wfile & vbCrLf & str7

            str8 = "*      wdx(um)   wdy(um)   dxy(um)    dz(um)"
            wfile = wfile & vbCrLf & str8

            str1 = Form1.TextBox_A1.Text
            str1 = CSng(str1).ToString("##0.0###").Trim
            str2 = Form1.TextBox_A2.Text
            str2 = CSng(str2).ToString("##0.0###").Trim
            str3 = Form1.TextBox_A3.Text
            str3 = CSng(str3).ToString("##0.0###").Trim
            str4 = Form1.TextBox_A4.Text
            str4 = CSng(str4).ToString("##0.0###").Trim

            str7 = str1.PadLeft(10) &
                   str2.PadLeft(10) &
                   str3.PadLeft(10) &
                   str4.PadLeft(10)
            wfile = wfile & vbCrLf & str7

            str8 = "*      Lam(um)    th(deg)   fi(deg)   gm(deg) "
            wfile = wfile & vbCrLf & str8

            str1 = TextBox_I1.Text
            str1 = CSng(str1).ToString("##0.0###").Trim
            str2 = TextBox_I2.Text
            ' "###0.0##" keeps one to three decimals, so 45 becomes "45.0" and 12.34567 becomes
            ' "12.346".
            str2 = CSng(str2).ToString("###0.0##").Trim
            str3 = TextBox_I3.Text
            str3 = CSng(str3).ToString("###0.0##").Trim
            str4 = TextBox_I4.Text
            str4 = CSng(str4).ToString("###0.0##").Trim
            str7 = str1.PadLeft(10) &
                   str2.PadLeft(10) &
                   str3.PadLeft(10) &
                   str4.PadLeft(10)
            wfile = wfile & vbCrLf & str7

            str8 = "*      alx       aly       sx0(um)   sy0(um)"
            wfile = wfile & vbCrLf & str8

            str1 = TextBox_I5.Text
            str1 = CSng(str1).ToString("##0.0###").Trim
            str2 = TextBox_I6.Text
            str2 = CSng(str2).ToString("##0.0###").Trim
            str3 = TextBox_I7.Text
            str3 = CSng(str3).ToString("##0.0###").Trim
            str4 = TextBox_I8.Text
            str4 = CSng(str4).ToString("##0.0###").Trim
            str7 = str1.PadLeft(10) &
                   str2.PadLeft(10) &
                   str3.PadLeft(10) &
                   str4.PadLeft(10)
            wfile = wfile & vbCrLf & str7

            str8 = "*      stx(um)   sty(um)   csx(um)   csy(um)"
            wfile = wfile & vbCrLf & str8

            str1 = Form1.TextBox_S1.Text
            str2 = Form1.TextBox_S2.Text
            str3 = Form1.TextBox_S3.Text
            str4 = Form1.TextBox_S4.Text
            str1 = CSng(str1).ToString("##0.0###").Trim
            str2 = CSng(str2).ToString("##0.0###").Trim
            str3 = CSng(str3).ToString("##0.0###").Trim
            str4 = CSng(str4).ToString("##0.0###").Trim

            str7 = str1.PadLeft(10) &
                   str2.PadLeft(10) &
                   str3.PadLeft(10) &
                   str4.PadLeft(10)
            wfile = wfile & vbCrLf & str7

            ' sa0 is appended only to wsr.dat, as its last line; wsr_ems.dat does not get it and
            ' Transfer_Click never reads it.
            wfile = wfile & vbCrLf & sa0

            sw.WriteLine(wfile)
            Catch
                Form1.Button_draw.Enabled = True
                Cursor.Current = Cursors.Default
                ' Rethrowing keeps the original error and ends the handler, so the solver is not
                ' started; Finally still closes the writer.
                Throw
            Finally
                sw.Close()
            End Try

            ' These texts were already parsed while building the file, so the conversions here
            ' succeed.
            tk = CSng(Form1.TextBox_A1.Text)
            xk = CSng(Form1.TextBox_A2.Text)
            ' The scale step is the larger of tk and sumtk divided by 3, rounded down to the 10,
            ' 5, 2, 1, 0.5 … 0.01 ladder. For example, tk = 12 and sumtk = 3 give 4, which selects
            ' "2"; 30 or more caps at "10", and anything under 0.02, including negatives, gives
            ' "0.01".
            t_max = (Math.Max(tk, sumtk) / 3)
            If t_max >= 10 Then
                str1 = "10"
            ElseIf t_max >= 5 Then
                str1 = "5"
            ElseIf t_max >= 2 Then
                str1 = "2"
            ElseIf t_max >= 1 Then
                str1 = "1"
            ElseIf t_max >= 0.5 Then
                str1 = "0.5"
            ElseIf t_max >= 0.2 Then
                str1 = "0.2"
            ElseIf t_max >= 0.1 Then
                str1 = "0.1"
            ElseIf t_max >= 0.05 Then
                str1 = "0.05"
            ElseIf t_max >= 0.02 Then
                str1 = "0.02"
            Else
                str1 = "0.01"
            End If

            ' Same ladder for xk; only one of str1 or str2 reaches the command line, depending on
            ' the chosen plane.
            t_max = (Math.Max(xk, sumtk) / 3)
            If t_max >= 10 Then
                str2 = "10"
            ElseIf t_max >= 5 Then
                str2 = "5"
            ElseIf t_max >= 2 Then
                str2 = "2"
            ElseIf t_max >= 1 Then
                str2 = "1"
            ElseIf t_max >= 0.5 Then
                str2 = "0.5"
            ElseIf t_max >= 0.2 Then
                str2 = "0.2"
            ElseIf t_max >= 0.1 Then
                str2 = "0.1"
            ElseIf t_max >= 0.05 Then
                str2 = "0.05"
            ElseIf t_max >= 0.02 Then
                str2 = "0.02"
            Else
                str2 = "0.01"
            End If

            ' wsr.dat is written a second time from the same wfile text, replacing what the writer
            ' produced; this copy has no trailing line break after sa0.
            Dim sjis As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")

            'ファイルを書き込む
            System.IO.File.WriteAllText(CurDir + "\wsr.dat", wfile, sjis)

            Dim cmd3 As String

            ' The exe path is quoted so a directory with spaces still works. Arguments are the
            ' plane name, the scale step and kuse, so xz with str1 = "2" passes wsr_xz, 2 and
            ' kuse.
            If RadioButton_xz.Checked = True Then
                cmd3 = """" & CurDir & "\wsr.exe""" & " " & "wsr_xz" & " " & str1 & " " & kuse
            Else
                cmd3 = """" & CurDir & "\wsr.exe""" & " " & "wsr_yz" & " " & str2 & " " & kuse
            End If

            ' With Wait set to False, Shell returns right away with the new process ID, which the
            ' next calls use.
            st = Shell(cmd3, vbNormalFocus, False)

            ' These are the Win32 query-information access right and the exit code
            ' GetExitCodeProcess reports while the process is still running (0x103, 259).
            Const PROCESS_QUERY_INFORMATION As UInteger = 1024
            Const STILL_ACTIVE As Long = &H103&

            ' The handle from OpenProcess is used for exit-code polling and is closed after the
            ' loop; the Process object is a second way to notice that the process has gone.
            pid = OpenProcess(PROCESS_QUERY_INFORMATION, True, st)
            Dim p As System.Diagnostics.Process = System.Diagnostics.Process.GetProcessById(st)
            ' Run is disabled because DoEvents in the loop still delivers clicks, and this
            ' prevents a second run from starting while waiting.
            Run.Enabled = False

            ' The loop ends when the exit code is anything but STILL_ACTIVE or when Refresh
            ' throws; it does not pause between polls.
            Do
                ret2 = GetExitCodeProcess(pid, exitcode)
                Application.DoEvents()
                If exitcode <> STILL_ACTIVE Then Exit Do
                Try
                    p.Refresh()
                Catch ex As Exception
                    Exit Do
                End Try

                ' Elapsed time is shown in whole seconds, so 125.6 s appears as "126 s".
                Dim tdf As System.TimeSpan = DateTime.Now - dtm1
                Form1.TextBox1.Text = Format(tdf.TotalSeconds, "###0") & " s"

            Loop While exitcode = STILL_ACTIVE

            CloseHandle(pid)
            Run.Enabled = True


            ' Wsems_pth runs only after wsr.exe has ended and before wsr_ems.dat is written.
            Call Wsems_pth()
            fn2 = CurDir + "\wsr_ems.dat"
            Path.GetFileName(fn2)

            ' wsr_ems.dat repeats the five data rows without sa0, and its title line still reads
            ' "** wsr.dat". The values are read again from the controls at this point rather than
            ' reused from wfile.
            sw = New StreamWriter(fn2, False, System.Text.Encoding.GetEncoding("shift_jis"))

            str8 = "** wsr.dat"
            wfile = str8

            str8 = "*       hm       trc        wb(um)   kfl(0,1)  kot       ity"
            wfile = wfile & vbCrLf & str8

            str1 = TextBox_G1.Text
            str1 = CSng(str1).ToString("##0.0###").Trim
            str2 = TextBox_G2.Text
            str2 = CSng(str2).ToString("##0.0###").Trim
            str3 = TextBox_G3.Text
            str3 = CSng(str3).ToString("##0.0###").Trim
            str4 = ListBox_G4.SelectedIndex
            If str4 = "-1" Then
                str4 = "0"
            End If
            str4 = CInt(str4).ToString("0").Trim
            str5 = NumericUpDown_G5.Text
            str5 = CInt(str5).ToString("#0").Trim
            str6 = ListBox_G6.SelectedIndex
            If str6 = "-1" Then
                str6 = "0"
            End If
            str6 = CInt(str6).ToString("0").Trim

            str7 = str1.PadLeft(10) &
                   str2.PadLeft(10) &
                   str3.PadLeft(10) &
                   str4.PadLeft(10) &
                   str5.PadLeft(10) &
                   str6.PadLeft(10)
            wfile = wfile & vbCrLf & str7

            str8 = "*      wdx(um)   wdy(um)   dxy(um)    dz(um)"
            wfile = wfile & vbCrLf & str8

            str1 = Form1.TextBox_A1.Text
            str1 = CSng(str1).ToString("##0.0###").Trim
            str2 = Form1.TextBox_A2.Text
            str2 = CSng(str2).ToString("##0.0###").Trim
            str3 = Form1.TextBox_A3.Text
            str3 = CSng(str3).ToString("##0.0###").Trim
            str4 = Form1.TextBox_A4.Text
            str4 = CSng(str4).ToString("##0.0###").Trim

            str7 = str1.PadLeft(10) &
                   str2.PadLeft(10) &
                   str3.PadLeft(10) &
                   str4.PadLeft(10)
            wfile = wfile & vbCrLf & str7

            str8 = "*      Lam(um)    th(deg)   fi(deg)   gm(deg) "
            wfile = wfile & vbCrLf & str8

            str1 = TextBox_I1.Text
            str1 = CSng(str1).ToString("##0.0###").Trim
            str2 = TextBox_I2.Text
            str2 = CSng(str2).ToString("###0.0##").Trim
            str3 = TextBox_I3.Text
            str3 = CSng(str3).ToString("###0.0##").Trim
            str4 = TextBox_I4.Text
            str4 = CSng(str4).ToString("###0.0##").Trim
            str7 = str1.PadLeft(10) &
                   str2.PadLeft(10) &
                   str3.PadLeft(10) &
                   str4.PadLeft(10)
            wfile = wfile & vbCrLf & str7

            str8 = "*      alx       aly       sx0(um)   sy0(um)"
            wfile = wfile & vbCrLf & str8

            str1 = TextBox_I5.Text
            str1 = CSng(str1).ToString("##0.0###").Trim
            str2 = TextBox_I6.Text
            str2 = CSng(str2).ToString("##0.0###").Trim
            str3 = TextBox_I7.Text
            str3 = CSng(str3).ToString("##0.0###").Trim
            str4 = TextBox_I8.Text
            str4 = CSng(str4).ToString("##0.0###").Trim
            str7 = str1.PadLeft(10) &
                   str2.PadLeft(10) &
                   str3.PadLeft(10) &
                   str4.PadLeft(10)
            wfile = wfile & vbCrLf & str7

            str8 = "*      stx(um)   sty(um)   csx(um)   csy(um)"
            wfile = wfile & vbCrLf & str8

            str1 = Form1.TextBox_S1.Text
            str2 = Form1.TextBox_S2.Text
            str3 = Form1.TextBox_S3.Text
            str4 = Form1.TextBox_S4.Text
            str1 = CSng(str1).ToString("##0.0###").Trim
            str2 = CSng(str2).ToString("##0.0###").Trim
            str3 = CSng(str3).ToString("##0.0###").Trim
            str4 = CSng(str4).ToString("##0.0###").Trim

            str7 = str1.PadLeft(10) &
                   str2.PadLeft(10) &
                   str3.PadLeft(10) &
                   str4.PadLeft(10)
            wfile = wfile & vbCrLf & str7

            sw.WriteLine(wfile)
            sw.Close()

            ' Only after both files are written does the draw button come back, and both buttons
            ' return to the default back color.
            Form1.Button_draw.Enabled = True
            Run.BackColor = SystemColors.Control
            Form1.Button_draw.BackColor = SystemColors.Control

            Cursor.Current = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' When xz becomes unavailable, yz is selected and the y-side inputs are enabled. A dialog that
    ''' disables the whole form leaves the plane.
    ''' </summary>
    Private Sub RadioButton_xz_EnabledChanged(sender As Object, e As EventArgs) Handles RadioButton_xz.EnabledChanged
        If RadioButton_xz.Enabled = False And Me.Enabled Then
            RadioButton_yz.Enabled = True
            RadioButton_yz.Checked = True
            Form1.TextBox_S4.Enabled = True
            CheckBox2.Enabled = True
            TextBox_I6.Enabled = True
            TextBox_I8.Enabled = True
        End If
    End Sub

    Private Sub RadioButton_yz_EnabledChanged(sender As Object, e As EventArgs) Handles RadioButton_yz.EnabledChanged
        If RadioButton_yz.Enabled = False And Me.Enabled Then
            RadioButton_xz.Enabled = True
            RadioButton_xz.Checked = True
            Form1.TextBox_S3.Enabled = True
            CheckBox1.Enabled = True
            TextBox_I5.Enabled = True
            TextBox_I5a.Enabled = True
            TextBox_I7.Enabled = True
        End If
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Loads a wsr*.dat file into this form's and Form1's inputs, then sets which plane is
    ''' available.
    ''' </summary>
    Private Sub Transfer_Click(sender As Object, e As EventArgs) Handles Transfer.Click
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Dim result As DialogResult
        Dim str1 As String
        Dim str(100) As String
        Dim res() As String
        Dim n As Integer
        Dim sa As String
        Dim sb As String

        ' From here on, any failing statement is skipped and execution continues. A short or
        ' malformed file therefore leaves some controls unchanged instead of raising an error.
        On Error Resume Next
        With Me.OpenFileDialog1
            ' The dialog title follows Form1's language choice.
            If Form1.RadioButton_E.Checked = True Then
                .Title = "File selection"
            Else
                .Title = "ファイルの選択"
            End If
            .CheckFileExists = True
            .RestoreDirectory = True
            ' The pattern matches both wsr.dat and wsr_ems.dat.
            .Filter = "File pattern (wsr*.dat)|wsr*.dat"
            .FileName = ""
        End With
        result = OpenFileDialog1.ShowDialog()
        If result = DialogResult.OK Then
            ' tpth keeps the chosen path in shared state.
            tpth = OpenFileDialog1.FileName
            ' FileShare.ReadWrite lets the file be read even while another handle has it open for
            ' writing.
            Dim fs As FileStream = New FileStream(tpth, _
                                FileMode.Open, _
                                FileAccess.Read, _
                                FileShare.ReadWrite)
            Dim sjisEnc As Encoding = Encoding.GetEncoding("shift_jis")
            Dim sr As StreamReader = New StreamReader(fs, sjisEnc)

            ' The title and the first header line are skipped, so the third line is the first data
            ' row; each later row is preceded by one skipped header line.
            str1 = sr.ReadLine()
            str1 = sr.ReadLine()
            str1 = sr.ReadLine()
            ' Splitting on single spaces turns the padding into empty tokens, which are dropped. "
            ' 2.0       0.5" fills str(1) = "2.0" and str(2) = "0.5", and str(0) is never used.
            ' Tokens from an earlier, longer row stay in the array if a row is shorter.
            res = Split(str1, " ")
            n = 1
            For Each item In res
                If item <> "" Then
                    str(n) = item
                    n = n + 1
                End If
            Next

            TextBox_G1.Text = str(1).Trim
            TextBox_G2.Text = str(2).Trim
            TextBox_G3.Text = str(3).Trim
            ' The token is converted to an Integer index; an index out of range throws and is
            ' skipped by the error handling above.
            ListBox_G4.SelectedIndex = str(4).Trim
            NumericUpDown_G5.Text = str(5).Trim
            ListBox_G6.SelectedIndex = str(6).Trim
            str1 = sr.ReadLine()
            str1 = sr.ReadLine()
            res = Split(str1, " ")
            n = 1
            For Each item In res
                If item <> "" Then
                    str(n) = item
                    n = n + 1
                End If
            Next
            Form1.TextBox_A1.Text = str(1).Trim
            Form1.TextBox_A2.Text = str(2).Trim
            Form1.TextBox_A3.Text = str(3).Trim
            Form1.TextBox_A4.Text = str(4).Trim

            str1 = sr.ReadLine()
            str1 = sr.ReadLine()
            res = Split(str1, " ")
            n = 1
            For Each item In res
                If item <> "" Then
                    str(n) = item
                    n = n + 1
                End If
            Next
            TextBox_I1.Text = str(1).Trim
            TextBox_I2.Text = str(2).Trim
            TextBox_I3.Text = str(3).Trim
            TextBox_I4.Text = str(4).Trim

            str1 = sr.ReadLine()
            str1 = sr.ReadLine()
            res = Split(str1, " ")
            n = 1
            For Each item In res
                If item <> "" Then
                    str(n) = item
                    n = n + 1
                End If
            Next
            TextBox_I5.Text = str(1).Trim
            TextBox_I6.Text = str(2).Trim
            TextBox_I7.Text = str(3).Trim
            TextBox_I8.Text = str(4).Trim

            str1 = sr.ReadLine()
            str1 = sr.ReadLine()
            res = Split(str1, " ")
            n = 1
            For Each item In res
                If item <> "" Then
                    str(n) = item
                    n = n + 1
                End If
            Next
            Form1.TextBox_S1.Text = str(1).Trim
            Form1.TextBox_S2.Text = str(2).Trim
            Form1.TextBox_S3.Text = str(3).Trim
            Form1.TextBox_S4.Text = str(4).Trim

            ' Disposing the reader also closes the FileStream under it.
            sr.Dispose()
        End If

        ' This part runs even if the dialog was cancelled, so the plane is recomputed from the
        ' current A1 and A2 values. Enabling both buttons and checking yz and then xz resets the
        ' plane before the zero tests.
        RadioButton_yz.Enabled = True
        RadioButton_yz.Checked = True
        RadioButton_xz.Enabled = True
        RadioButton_xz.Checked = True

        ' A zero A2 makes the yz plane unavailable, so xz is selected and the y-side inputs are
        ' disabled. Otherwise yz is selected and those inputs are enabled.
        sa = Form1.TextBox_A2.Text
        sa = CSng(sa).ToString("##0.0###").Trim
        If Single.Parse(sa) = 0 Then
            RadioButton_yz.Enabled = False
            RadioButton_yz.Checked = False
            RadioButton_xz.Enabled = True
            RadioButton_xz.Checked = True
            Form1.TextBox_S4.Enabled = False
            CheckBox2.Enabled = False
            TextBox_I6.Enabled = False
            TextBox_I6a.Enabled = False
            TextBox_I8.Enabled = False
        Else
            RadioButton_yz.Enabled = True
            RadioButton_yz.Checked = True
            Form1.TextBox_S4.Enabled = True
            CheckBox2.Enabled = True
            TextBox_I6.Enabled = True
            TextBox_I6a.Enabled = True
            TextBox_I8.Enabled = True
        End If

        ' A zero A1 does the same for xz and the x-side inputs. When both values are zero,
        ' disabling xz fires its EnabledChanged handler, which re-enables yz and its inputs except
        ' TextBox_I6a, so yz ends up selected.
        sb = Form1.TextBox_A1.Text
        sb = CSng(sb).ToString("##0.0###").Trim
        If Single.Parse(sb) = 0 Then
            RadioButton_xz.Enabled = False
            RadioButton_xz.Checked = False
            RadioButton_yz.Enabled = True
            RadioButton_yz.Checked = True
            Form1.TextBox_S3.Enabled = False
            CheckBox1.Enabled = False
            TextBox_I5.Enabled = False
            TextBox_I5a.Enabled = False
            TextBox_I7.Enabled = False
        Else
            RadioButton_xz.Enabled = True
            RadioButton_xz.Checked = True
            Form1.TextBox_S3.Enabled = True
            CheckBox1.Enabled = True
            TextBox_I5.Enabled = True
            TextBox_I5a.Enabled = True
            TextBox_I7.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Shows the help text for G1 in Form7, next to this form, with an optional picture.
    ''' </summary>
    Private Sub TextBox_G1_doubleclick(sender As Object, e As EventArgs) Handles TextBox_G1.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        ' Form7 is placed 277 pixels to the right of this form's top-left corner.
        Form7.Location = Me.Location + New Size(277, 0)

        Dim basename As String = CurDir + "\picture\3_g01.png"

        If System.IO.File.Exists(basename) = True Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            ' The new image is assigned before the old one is disposed, so the box never holds a
            ' disposed image.
            Form7.PictureBox1.Image = System.Drawing.Bitmap.FromFile(basename)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            ' The picture height keeps the image's aspect ratio at the box's width; a
            ' 400-pixel-wide box and an 800×600 image give 300.
            Using fs As New FileStream(basename, FileMode.Open, FileAccess.Read),
                img As Image = Image.FromStream(fs)
                Form7.PictureBox1.Height =
                    CInt(Form7.PictureBox1.Width * img.Height / img.Width)
            End Using
        Else
            ' Without a picture file, the box collapses to zero height and only the text shows.
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg3_g01
        kfrm = 3
        Call Scl7()
        ' Form7's height is taken after Scl7 has run, as the text box height plus the picture
        ' height plus 42 pixels.
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42

    End Sub

    ''' <summary>
    ''' Same as the G1 handler, but with the 3_g02 picture and msg3_g02 text.
    ''' </summary>
    Private Sub TextBox_G2_doubleclick(sender As Object, e As EventArgs) Handles TextBox_G2.DoubleClick
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Size(277, 0)

        Dim basename As String = CurDir + "\picture\3_g02.png"

        If System.IO.File.Exists(basename) = True Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Bitmap.FromFile(basename)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New FileStream(basename, FileMode.Open, FileAccess.Read),
                img As Image = Image.FromStream(fs)
                Form7.PictureBox1.Height =
                    CInt(Form7.PictureBox1.Width * img.Height / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg3_g02
        kfrm = 3
        Call Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42

    End Sub

End Class
