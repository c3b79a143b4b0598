' Runs one simulation when the Run button is clicked. It first checks and corrects settings on
' this form and on Form1, stopping with a message on some conflicts. It then writes the settings
' as fixed-width rows to wsf.dat in the current directory and starts wsf.exe with a view mode and
' a scale step. While the solver runs it polls the process and shows the elapsed seconds on Form1.
' After the solver ends it calls Wsems_pth and writes the same rows again to wsf_ems.dat. The
' handler also relies on shared values kept outside it (kcg, kst, sa0, sumtk, kuse, kdsp).
Imports System.IO

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Private Sub Run_Click(sender As Object, e As EventArgs) Handles Run.Click
        ' Nothing is written or run while any of Form1's four scrolled list boxes is disabled; the
        ' user gets a message and the handler returns at once.
        If (Form1.HScrolledListBox_M.Enabled = False Or Form1.HScrolledListBox_B.Enabled = False Or
          Form1.HScrolledListBox_F.Enabled = False Or Form1.HScrolledListBox_L.Enabled = False) Then
            MessageBox.Show(msg1_c11, "Caution", MessageBoxButtons.OK)
            Exit Sub
        End If

5:      If (kcg = 1) Then
            ' When kcg is 1 the Check_ routines run in this fixed order, with F and M each called
            ' twice. Setting kcg back to 0 makes later clicks skip this pass until other code sets
            ' it to 1 again.
            Check_M()
            Check_B()
            Check_F()
            Check_L()
            Check_F()
            Check_M()
            kcg = 0
        End If

6:      Form7.Hide()
        ' Forms 7, 9 and 10 are hidden before the run starts, whichever checks below pass.
        Form9.Hide()
        Form10.Hide()

7:      If (ListBox_L1.SelectedIndex = 0) Then '線の種類 
            ' With ListBox_L1 at index 0, CheckBox_SP0 is cleared; with any other index,
            ' CheckBox_F is cleared. As a result, CheckBox_F and CheckBox_SP0 are never both
            ' checked when the rows are written.
            If (CheckBox_SP0.Checked = True) Then
                MessageBox.Show(msg2_c03, "Caution", MessageBoxButtons.OK)
                CheckBox_SP0.Checked = False
            End If
        Else
            If (CheckBox_F.Checked = True) Then
                MessageBox.Show(msg2_c02, "Caution", MessageBoxButtons.OK)
                CheckBox_F.Checked = False
            End If
        End If

8:      If (CSng(Form1.TextBox_A1.Text) > 0.0 And CSng(TextBox_I7.Text) > 0.0 AndAlso NumericUpDown_Ib.Text <> "0") Then '基板１傾き（誘電体）
            ' If both Form1.TextBox_A1 and TextBox_I7 are positive, a nonzero NumericUpDown_Ib is
            ' reset to "0" and the run continues. For example, A1=5, I7=2 and Ib=3 gives Ib=0.
            ' CSng raises InvalidCastException on text that is not numeric.
            MessageBox.Show(msg2_c07, "Caution", MessageBoxButtons.OK)
            NumericUpDown_Ib.Text = "0"
        End If

9:      If (CSng(Form1.TextBox_A2.Text) > 0.0 And CSng(TextBox_I8.Text) > 0.0 AndAlso NumericUpDown_Ic.Text <> "0") Then '基板２傾き（媒質）
            ' Same rule for the second pair: Form1.TextBox_A2 and TextBox_I8 both positive force
            ' NumericUpDown_Ic to "0".
            MessageBox.Show(msg2_c08, "Caution", MessageBoxButtons.OK)
            NumericUpDown_Ic.Text = "0"
        End If

10:     If (CSng(Form1.TextBox_A1.Text) = 0.0 And ListBox_L4.SelectedIndex = 1) Then 'aの値が０ならば基板２の材質を(1)空気にする (2010/7/26)  
            ' A zero A1 with ListBox_L4 at index 1 stops the click. kst is set to 1 before the
            ' handler returns.
            MessageBox.Show(msg2_c04, "Caution", MessageBoxButtons.OK)
            kst = 1
            Exit Sub
        End If

        If (CSng(Form1.TextBox_A2.Text) = 0.0 And ListBox_L4.SelectedIndex = 2) Then 'aの値が０ならば基板２の材質を入力する (2010/7/26)  
            ' Same rule for A2 with ListBox_L4 at index 2. It sets kst to 1 and returns.
            MessageBox.Show(msg2_c05, "Caution", MessageBoxButtons.OK)
            kst = 1
            Exit Sub
        End If

        If (CheckBox_SC0.Checked = True And ListBox_L4.SelectedIndex <> 0) Then '基板終端者が有
            ' CheckBox_SC0 may be checked only when ListBox_L4 is at index 0. Otherwise kst is set
            ' to 1 and the handler returns.
            MessageBox.Show(msg2_c06, "Caution", MessageBoxButtons.OK)
            kst = 1
            Exit Sub
        End If

12:     Call Sa_check()

13:     If (kst <> 1) Then 'MK2

            ' Everything below runs only if kst is not 1 after Sa_check. This handler never sets
            ' kst back to 0, so the value left by Sa_check or by earlier code decides whether a
            ' run happens.
            Cursor.Current = Cursors.WaitCursor

            'プログラム実行処理（開始）
            Dim owstart = DateTime.Now

            ' Button_draw stays disabled while files are written and the solver runs. It is
            ' re-enabled in the Catch below or after wsf_ems.dat is written.
            Form1.Button_draw.Enabled = False

            Dim title As String '構成単語
            Dim txts As String '選択時単語
            Dim list0 As String
            Dim list1 As String
            Dim list2 As String
            Dim list3 As String
            Dim list4 As String
            Dim list5 As String
            Dim list6 As String
            Dim list7 As String
            Dim list8 As String
            Dim list9 As String

21:         'テキストファイル出力
            ' CurDir is the process's current working directory. Passing False makes the writer
            ' overwrite any earlier wsf.dat, and the text is encoded as shift_jis.
            Dim txtCur As String = CurDir + "\wsf.dat"
            Dim ff As String = Path.GetFileName(txtCur)
            Dim dataWriter As StreamWriter = New StreamWriter(txtCur, False, System.Text.Encoding.GetEncoding("shift_jis"))
            Try

            ' list0 gathers the whole file text, with lines joined by vbCrLf. Each row of values
            ' follows a header row that starts with "*" and names its columns.
            title = "** wsf.dat"
            list0 = title
            title = "*     kstp      kskp        lp       clp(0,1)  crn(<1.0) kfl       kot       ity"
            list0 = list0 & vbCrLf & title

            ' Assigning SelectedIndex to a String gives "-1" when nothing is selected. That value
            ' is replaced with "0", so CInt writes 0 for an empty selection.
            txts = ListBox_G1.SelectedIndex
            If (txts = "-1") Then
                txts = "0"
            End If
            list1 = CInt(txts).ToString("0").Trim()
            txts = NumericUpDown_G2.Text
            list2 = CInt(txts).ToString("#0").Trim()
            txts = NumericUpDown_G3.Text
            list3 = CInt(txts).ToString("#0").Trim()
            txts = ListBox_G4.SelectedIndex
            If (txts = "-1") Then
                txts = "0"
            End If
            list4 = CInt(txts).ToString("0").Trim()
            txts = ListBox_G5.SelectedIndex
            If (txts = "-1") Then
                txts = "0"
            End If
            list5 = CInt(txts).ToString("0").Trim()
            txts = TextBox_G6.Text
            ' The format "0.0##" keeps one to three decimals: 0.9 becomes "0.9" and 0.12345
            ' becomes "0.123".
            list6 = CSng(txts).ToString("0.0##").Trim()
            ' A value above 0.9 (only when kdsp is 1) or exactly 0 shows a message, and the text
            ' box is set to "0.90", which is written as "0.9". Because the text box itself is
            ' changed, the second file below reads the corrected value.
            If (CSng(list6) > 0.9 And kdsp = 1) Then
                MessageBox.Show(msg2_c01, "Caution", MessageBoxButtons.OK)
                TextBox_G6.Text = "0.90"
                txts = TextBox_G6.Text
                list6 = CSng(txts).ToString("0.0##").Trim()
            ElseIf (CSng(list6) = 0) Then
                MessageBox.Show(msg2_c09, "Caution", MessageBoxButtons.OK)
                TextBox_G6.Text = "0.90"
                txts = TextBox_G6.Text
                list6 = CSng(txts).ToString("0.0##").Trim()
            End If

            txts = ListBox_G7.SelectedIndex
            If (txts = "-1") Then
                txts = "0"
            End If
            list7 = CInt(txts).ToString("0").Trim()
            txts = NumericUpDown_G8.Text
            list8 = CInt(txts).ToString("#0").Trim()
            txts = ListBox_G9.SelectedIndex
            If (txts = "-1") Then
                txts = "0"
            End If
            list9 = CInt(txts).ToString("0").Trim()
            ' Every field is right-aligned in 10 columns, except that list4 takes 9 and list5 is
            ' added with no padding. For one-digit indexes the pair still fills 10 columns: list4
            ' "2" and list5 "1" give eight spaces followed by "21".
            txts = list1.PadLeft(10) + list2.PadLeft(10) + list3.PadLeft(10) + list4.PadLeft(9) + list5.PadLeft(1) +
                   list6.PadLeft(10) + list7.PadLeft(10) + list8.PadLeft(10) + list9.PadLeft(10)
            list0 = list0 & vbCrLf & txts
            title = "*     kpls        tw(um)  kdip       kdr(0-2)  dnt(um)   nd1       nd2"
            list0 = list0 & vbCrLf & title

            ' Unlike the G list boxes above, these indexes are written as they are, with no "-1"
            ' replacement.
            txts = ListBox_L1.SelectedIndex
            list1 = CInt(txts).ToString("0").Trim()
            txts = TextBox_L2.Text
            list2 = CSng(txts).ToString("##0.0###").Trim()
            txts = ListBox_L3.SelectedIndex
            list3 = CInt(txts).ToString("0").Trim()
            txts = ListBox_L4.SelectedIndex
            list4 = CInt(txts).ToString("0").Trim()
            txts = TextBox_L5.Text
            list5 = CSng(txts).ToString("###0.0##").Trim()
            ' ListBox_L6 and ListBox_L7 use the selected item's text, not its index, parsed as an
            ' integer. The "00" format pads L6 to two digits, so "5" becomes "05".
            txts = ListBox_L6.Text
            list6 = CInt(txts).ToString("00").Trim()
            txts = ListBox_L7.Text
            list7 = CInt(txts).ToString("0").Trim()
            txts = list1.PadLeft(10) + list2.PadLeft(10) + list3.PadLeft(10) + list4.PadLeft(10) + list5.PadLeft(10) + list6.PadLeft(10) + list7.PadLeft(10)
            list0 = list0 & vbCrLf & txts
            title = "*     ksct        lx        ly        lz"
            list0 = list0 & vbCrLf & title

            ' The checkbox state becomes a "1" or "0" flag in the first column of this row.
            If (CheckBox_SC0.Checked = True) Then
                txts = "1"
            Else
                txts = "0"
            End If
            list1 = CInt(txts).ToString("0").Trim()
            txts = NumericUpDown_SC1.Text
            list2 = CInt(txts).ToString("#0").Trim()
            txts = NumericUpDown_SC2.Text
            list3 = CInt(txts).ToString("#0").Trim()
            txts = NumericUpDown_SC3.Text
            list4 = CInt(txts).ToString("#0").Trim()
            txts = list1.PadLeft(10) + list2.PadLeft(10) + list3.PadLeft(10) + list4.PadLeft(10)
            list0 = list0 & vbCrLf & txts
            title = "*      kff       nff       thf(deg)  fif(deg)  krm       nrm       rm1(um)   rm2(um)"
            list0 = list0 & vbCrLf & title

            ' Two flags share this row: kff comes from CheckBox_F and krm from CheckBox_SP0. The
            ' earlier L1 check ensures they are never both 1.
            If (CheckBox_F.Checked = True) Then
                list1 = "1"
            Else
                list1 = "0"
            End If
            txts = NumericUpDown_F1.Text
            list2 = CInt(txts).ToString("##0").Trim()
            txts = TextBox_F2.Text
            list3 = CSng(txts).ToString("###0.0##").Trim()
            txts = TextBox_F3.Text
            list4 = CSng(txts).ToString("###0.0##").Trim()
            If (CheckBox_SP0.Checked = True) Then
                list5 = "1"
            Else
                list5 = "0"
            End If
            ' The NumericUpDown text is converted to an integer, stored as a string, and converted
            ' again for formatting.
            txts = CInt(NumericUpDown_SP1.Text)
            list6 = CInt(txts).ToString("##0").Trim()
            txts = TextBox_SP2.Text
            list7 = CSng(txts).ToString("##0.0###").Trim()
            txts = TextBox_SP3.Text
            list8 = CSng(txts).ToString("##0.0###").Trim()
            txts = list1.PadLeft(10) + list2.PadLeft(10) + list3.PadLeft(10) + list4.PadLeft(10) +
                   list5.PadLeft(10) + list6.PadLeft(10) + list7.PadLeft(10) + list8.PadLeft(10)
            list0 = list0 & vbCrLf & txts
            title = "*      wdx(um)   wdy(um)   dxy(um)    dz(um)"
            list0 = list0 & vbCrLf & title

            ' These are the same Form1 values used in the earlier validation checks.
            txts = Form1.TextBox_A1.Text
            list1 = CSng(txts).ToString("##0.0###").Trim()
            txts = Form1.TextBox_A2.Text
            list2 = CSng(txts).ToString("##0.0###").Trim()
            txts = Form1.TextBox_A3.Text
            list3 = CSng(txts).ToString("##0.0###").Trim()
            txts = Form1.TextBox_A4.Text
            list4 = CSng(txts).ToString("##0.0###").Trim()
            txts = list1.PadLeft(10) + list2.PadLeft(10) + list3.PadLeft(10) + list4.PadLeft(10)
            list0 = list0 & vbCrLf & txts
            title = "*      Lam(um)    th(deg)   fi(deg)   gm(deg)"
            list0 = list0 & vbCrLf & title

            txts = TextBox_I1.Text
            list1 = CSng(txts).ToString("##0.0###").Trim()
            txts = TextBox_I2.Text
            list2 = CSng(txts).ToString("###0.0##").Trim()
            txts = TextBox_I3.Text
            list3 = CSng(txts).ToString("###0.0##").Trim()
            txts = TextBox_I4.Text
            list4 = CSng(txts).ToString("###0.0##").Trim()
            txts = list1.PadLeft(10) + list2.PadLeft(10) + list3.PadLeft(10) + list4.PadLeft(10)
            list0 = list0 & vbCrLf & txts
            title = "*      wx0(um)   wy0(um)   xrm(rim)  yrm(rim)  sx0(um)   sy0(um)   kpx       kpy"
            list0 = list0 & vbCrLf & title

            txts = TextBox_I5.Text
            list1 = CSng(txts).ToString("##0.0###").Trim()
            txts = TextBox_I6.Text
            list2 = CSng(txts).ToString("##0.0###").Trim()
            txts = TextBox_I7.Text
            list3 = CSng(txts).ToString("##0.0###").Trim()
            txts = TextBox_I8.Text
            list4 = CSng(txts).ToString("##0.0###").Trim()
            txts = TextBox_I9.Text
            list5 = CSng(txts).ToString("##0.0###").Trim()
            txts = TextBox_Ia.Text
            list6 = CSng(txts).ToString("##0.0###").Trim()
            ' The tilt values are written as the control's text, not reformatted. After the checks
            ' above they may have been forced to "0".
            list7 = NumericUpDown_Ib.Text
            list8 = NumericUpDown_Ic.Text
            txts = list1.PadLeft(10) + list2.PadLeft(10) + list3.PadLeft(10) + list4.PadLeft(10) + list5.PadLeft(10) + list6.PadLeft(10) + list7.PadLeft(10) + list8.PadLeft(10)
            list0 = list0 & vbCrLf & txts
            title = "*      stx(um)   sty(um)   csx(um)   csy(um)"
            list0 = list0 & vbCrLf & title

            txts = Form1.TextBox_S1.Text
            list1 = CSng(txts).ToString("##0.0###").Trim()
            txts = Form1.TextBox_S2.Text
            list2 = CSng(txts).ToString("##0.0###").Trim()
            txts = Form1.TextBox_S3.Text
            list3 = CSng(txts).ToString("##0.0###").Trim()
            txts = Form1.TextBox_S4.Text
            list4 = CSng(txts).ToString("##0.0###").Trim()
            txts = list1.PadLeft(10) + list2.PadLeft(10) + list3.PadLeft(10) + list4.PadLeft(10)
            list0 = list0 & vbCrLf & txts

            ' sa0 is appended as the last block, with nothing added to it. Its content comes from
            ' outside this handler.
            list0 = list0 & vbCrLf & sa0
            ' WriteLine adds a final line break after list0.
            dataWriter.WriteLine(list0)
            Catch
                ' If any conversion or write above fails, Button_draw and the cursor are restored
                ' and the exception is raised again. Finally closes the writer in both cases, so
                ' the file handle is released.
                Form1.Button_draw.Enabled = True
                Cursor.Current = Cursors.Default
                Throw
            Finally
                dataWriter.Close()
            End Try

29:         '表示パラメータ決定

            ' The text is converted to Single on assignment; text that is not numeric raises
            ' InvalidCastException here.
            Dim txtl As Single = Form1.TextBox_A1.Text
            Dim txtr As Single = Form1.TextBox_A2.Text
            Dim txts2 As Single

            'P1について
            txts2 = System.Math.Max(txtl, sumtk) / 3
            ' The step is the largest of 10, 5, 2, 1, 0.5, 0.2, 0.1, 0.05 or 0.02 that does not
            ' exceed max(A1, sumtk)/3, with 0.01 below that. For example, A1=12 and sumtk=4 give
            ' 4, so the step is "2"; a quotient of 0.03 gives "0.02".
            If txts2 >= 10.0 Then
                list1 = "10"
            ElseIf txts2 >= 5.0 Then
                list1 = "5"
            ElseIf txts2 >= 2.0 Then
                list1 = "2"
            ElseIf txts2 >= 1.0 Then
                list1 = "1"
            ElseIf txts2 >= 0.5 Then
                list1 = "0.5"
            ElseIf txts2 >= 0.2 Then
                list1 = "0.2"
            ElseIf txts2 >= 0.1 Then
                list1 = "0.1"
            ElseIf txts2 >= 0.05 Then
                list1 = "0.05"
            ElseIf txts2 >= 0.02 Then
                list1 = "0.02"
            Else
                list1 = "0.01"
            End If

            'P2について
            txts2 = System.Math.Max(txtr, sumtk) / 3
            ' Same ladder, built from A2. It is passed on the command line only for the yz view.
            If txts2 >= 10.0 Then
                list2 = "10"
            ElseIf txts2 >= 5.0 Then
                list2 = "5"
            ElseIf txts2 >= 2.0 Then
                list2 = "2"
            ElseIf txts2 >= 1.0 Then
                list2 = "1"
            ElseIf txts2 >= 0.5 Then
                list2 = "0.5"
            ElseIf txts2 >= 0.2 Then
                list2 = "0.2"
            ElseIf txts2 >= 0.1 Then
                list2 = "0.1"
            ElseIf txts2 >= 0.05 Then
                list2 = "0.05"
            ElseIf txts2 >= 0.02 Then
                list2 = "0.02"
            Else
                list2 = "0.01"
            End If

            Dim enc = System.Text.Encoding.GetEncoding("shift_jis")
            ' wsf.dat is written again with the same list0, this time without the final line break
            ' that WriteLine added. This copy is the one on disk when wsf.exe starts.
            System.IO.File.WriteAllText(CurDir & "\wsf.dat", list0, enc)

31:         If RadioButton_xz.Checked Then
                ' The command line is the quoted path to wsf.exe, a view keyword, the step chosen
                ' above and kuse. For example, step "2" with kuse 0 gives "...\wsf.exe" wsf_xz 2
                ' 0.
                txts = """" & CurDir & "\wsf.exe"" " & "wsf_xz " & list1 & " " & CStr(kuse)
            Else
                txts = """" & CurDir & "\wsf.exe"" " & "wsf_yz " & list2 & " " & CStr(kuse)
            End If
            ' Shell returns the new process ID without waiting for the process to end; the wait
            ' happens in the loop below.
            Dim pid As Long = Shell(txts, AppWinStyle.NormalFocus)
            ' PROCESS_QUERY_INFORMATION is the access right that GetExitCodeProcess needs.
            Dim hProc As Long = OpenProcess(PROCESS_QUERY_INFORMATION, True, pid)
            ' If the process has already exited, GetProcessById raises ArgumentException.
            Dim proc As Process = Process.GetProcessById(pid)
            Dim ec As Long
            ' Run is disabled during the wait, so the DoEvents calls cannot start a second run
            ' from this button.
            Run.Enabled = False

            Do
                '' 外部アプリケーション終了チェック
                GetExitCodeProcess(hProc, ec)
                Application.DoEvents()
                ' GetExitCodeProcess reports STILL_ACTIVE (259) while the solver is running, and
                ' any other code means it has ended. The DoEvents call above keeps the form
                ' repainting and responding during the wait.
                If (ec <> STILL_ACTIVE) Then
                    Exit Do '今、StartAppアプリ実行中でない場合は、ループを抜ける
                End If
                ' If Refresh fails, the loop also ends, just as it does for a non-STILL_ACTIVE
                ' exit code.
                Try
                    proc.Refresh()
                Catch ex As Exception
                    Exit Do
                End Try
                Dim owstop = DateTime.Now
                Dim owelapse = owstop - owstart
                ' Shows whole seconds since owstart, so 75.4 seconds appears as "75 s". The label
                ' is updated on every pass while the solver runs.
                Form1.TextBox1.Text = Format(owelapse.TotalSeconds, "###0") + " s"
            Loop While (ec = STILL_ACTIVE)
            ' The process handle is closed only after the loop ends, and then Run is enabled
            ' again.
            CloseHandle(hProc)
            Run.Enabled = True

32:         Call Wsems_pth() '単位調整処理

33:         'テキストファイル出力
            ' wsf_ems.dat gets the same rows as wsf.dat, built again from the controls after
            ' Wsems_pth has run. It has no crn correction and no sa0 block. Any control values
            ' that Wsems_pth changes show up here.
            txtCur = CurDir + "\wsf_ems.dat"
            ff = Path.GetFileName(txtCur)
            Dim dataWriter2 As StreamWriter = New StreamWriter(txtCur, False, System.Text.Encoding.GetEncoding("shift_jis"))

            ' The header line still reads "** wsf.dat" in this file.
            title = "** wsf.dat"
            list0 = title
            title = "*     kstp      kskp        lp       clp(0,1)  crn(<1.0) kfl       kot       ity"
            list0 = list0 & vbCrLf & title

            txts = ListBox_G1.SelectedIndex
            If (txts = "-1") Then
                txts = "0"
            End If
            list1 = CInt(txts).ToString("0").Trim()
            txts = NumericUpDown_G2.Text
            list2 = CInt(txts).ToString("#0").Trim()
            txts = NumericUpDown_G3.Text
            list3 = CInt(txts).ToString("#0").Trim()
            txts = ListBox_G4.SelectedIndex
            If (txts = "-1") Then
                txts = "0"
            End If
            list4 = CInt(txts).ToString("0").Trim()
            txts = ListBox_G5.SelectedIndex
            If (txts = "-1") Then
                txts = "0"
            End If
            list5 = CInt(txts).ToString("0").Trim()
            txts = TextBox_G6.Text
            ' This row is not checked again; the value reread here is the one already corrected in
            ' TextBox_G6 during the first pass.
            list6 = CSng(txts).ToString("0.0##").Trim()
            txts = ListBox_G7.SelectedIndex
            If (txts = "-1") Then
                txts = "0"
            End If
            list7 = CInt(txts).ToString("0").Trim()
            txts = NumericUpDown_G8.Text
            list8 = CInt(txts).ToString("#0").Trim()
            txts = ListBox_G9.SelectedIndex
            If (txts = "-1") Then
                txts = "0"
            End If
            list9 = CInt(txts).ToString("0").Trim()
            txts = list1.PadLeft(10) + list2.PadLeft(10) + list3.PadLeft(10) + list4.PadLeft(9) + list5.PadLeft(1) +
                   list6.PadLeft(10) + list7.PadLeft(10) + list8.PadLeft(10) + list9.PadLeft(10)
            list0 = list0 & vbCrLf & txts
            title = "*     kpls        tw(um)  kdip       kdr(0-2)  dnt(um)   nd1       nd2"
            list0 = list0 & vbCrLf & title

            txts = ListBox_L1.SelectedIndex
            list1 = CInt(txts).ToString("0").Trim()
            txts = TextBox_L2.Text
            list2 = CSng(txts).ToString("##0.0###").Trim()
            txts = ListBox_L3.SelectedIndex
            list3 = CInt(txts).ToString("0").Trim()
            txts = ListBox_L4.SelectedIndex
            list4 = CInt(txts).ToString("0").Trim()
            txts = TextBox_L5.Text
            list5 = CSng(txts).ToString("###0.0##").Trim()
            txts = ListBox_L6.Text
            list6 = CInt(txts).ToString("00").Trim()
            txts = ListBox_L7.Text
            list7 = CInt(txts).ToString("0").Trim()
            txts = list1.PadLeft(10) + list2.PadLeft(10) + list3.PadLeft(10) + list4.PadLeft(10) + list5.PadLeft(10) + list6.PadLeft(10) + list7.PadLeft(10)
            list0 = list0 & vbCrLf & txts
            title = "*     ksct        lx        ly        lz"
            list0 = list0 & vbCrLf & title

            If (CheckBox_SC0.Checked = True) Then
                txts = "1"
            Else
                txts = "0"
            End If
            list1 = CInt(txts).ToString("0").Trim()
            txts = NumericUpDown_SC1.Text
            list2 = CInt(txts).ToString("#0").Trim()
            txts = NumericUpDown_SC2.Text
            list3 = CInt(txts).ToString("#0").Trim()
            txts = NumericUpDown_SC3.Text
            list4 = CInt(txts).ToString("#0").Trim()
            txts = list1.PadLeft(10) + list2.PadLeft(10) + list3.PadLeft(10) + list4.PadLeft(10)
            list0 = list0 & vbCrLf & txts
            title = "*      kff       nff       thf(deg)  fif(deg)  krm       nrm       rm1(um)   rm2(um)"
            list0 = list0 & vbCrLf & title

            If (CheckBox_F.Checked = True) Then
                list1 = "1"
            Else
                list1 = "0"
            End If
            txts = NumericUpDown_F1.Text
            list2 = CInt(txts).ToString("##0").Trim()
            txts = TextBox_F2.Text
            list3 = CSng(txts).ToString("###0.0##").Trim()
            txts = TextBox_F3.Text
            list4 = CSng(txts).ToString("###0.0##").Trim()
            If (CheckBox_SP0.Checked = True) Then
                list5 = "1"
            Else
                list5 = "0"
            End If
            txts = CInt(NumericUpDown_SP1.Text)
            list6 = CInt(txts).ToString("##0").Trim()
            txts = TextBox_SP2.Text
            list7 = CSng(txts).ToString("##0.0###").Trim()
            txts = TextBox_SP3.Text
            list8 = CSng(txts).ToString("##0.0###").Trim()
            txts = list1.PadLeft(10) + list2.PadLeft(10) + list3.PadLeft(10) + list4.PadLeft(10) +
                   list5.PadLeft(10) + list6.PadLeft(10) + list7.PadLeft(10) + list8.PadLeft(10)
            list0 = list0 & vbCrLf & txts
            title = "*      wdx(um)   wdy(um)   dxy(um)    dz(um)"
            list0 = list0 & vbCrLf & title

            txts = Form1.TextBox_A1.Text
            list1 = CSng(txts).ToString("##0.0###").Trim()
            txts = Form1.TextBox_A2.Text
            list2 = CSng(txts).ToString("##0.0###").Trim()
            txts = Form1.TextBox_A3.Text
            list3 = CSng(txts).ToString("##0.0###").Trim()
            txts = Form1.TextBox_A4.Text
            list4 = CSng(txts).ToString("##0.0###").Trim()
            txts = list1.PadLeft(10) + list2.PadLeft(10) + list3.PadLeft(10) + list4.PadLeft(10)
            list0 = list0 & vbCrLf & txts
            title = "*      Lam(um)    th(deg)   fi(deg)   gm(deg)"
            list0 = list0 & vbCrLf & title

            txts = TextBox_I1.Text
            list1 = CSng(txts).ToString("##0.0###").Trim()
            txts = TextBox_I2.Text
            list2 = CSng(txts).ToString("###0.0##").Trim()
            txts = TextBox_I3.Text
            list3 = CSng(txts).ToString("###0.0##").Trim()
            txts = TextBox_I4.Text
            list4 = CSng(txts).ToString("###0.0##").Trim()
            txts = list1.PadLeft(10) + list2.PadLeft(10) + list3.PadLeft(10) + list4.PadLeft(10)
            list0 = list0 & vbCrLf & txts
            title = "*      wx0(um)   wy0(um)   xrm(rim)  yrm(rim)  sx0(um)   sy0(um)   kpx       kpy"
            list0 = list0 & vbCrLf & title

            txts = TextBox_I5.Text
            list1 = CSng(txts).ToString("##0.0###").Trim()
            txts = TextBox_I6.Text
            list2 = CSng(txts).ToString("##0.0###").Trim()
            txts = TextBox_I7.Text
            list3 = CSng(txts).ToString("##0.0###").Trim()
            txts = TextBox_I8.Text
            list4 = CSng(txts).ToString("##0.0###").Trim()
            txts = TextBox_I9.Text
            list5 = CSng(txts).ToString("##0.0###").Trim()
            txts = TextBox_Ia.Text
            list6 = CSng(txts).ToString("##0.0###").Trim()
            list7 = NumericUpDown_Ib.Text
            list8 = NumericUpDown_Ic.Text
            txts = list1.PadLeft(10) + list2.PadLeft(10) + list3.PadLeft(10) + list4.PadLeft(10) + list5.PadLeft(10) + list6.PadLeft(10) + list7.PadLeft(10) + list8.PadLeft(10)
            list0 = list0 & vbCrLf & txts
            title = "*      stx(um)   sty(um)   csx(um)   csy(um)"
            list0 = list0 & vbCrLf & title

            txts = Form1.TextBox_S1.Text
            list1 = CSng(txts).ToString("##0.0###").Trim()
            txts = Form1.TextBox_S2.Text
            list2 = CSng(txts).ToString("##0.0###").Trim()
            txts = Form1.TextBox_S3.Text
            list3 = CSng(txts).ToString("##0.0###").Trim()
            txts = Form1.TextBox_S4.Text
            list4 = CSng(txts).ToString("##0.0###").Trim()
            txts = list1.PadLeft(10) + list2.PadLeft(10) + list3.PadLeft(10) + list4.PadLeft(10)
            list0 = list0 & vbCrLf & txts

            ' WriteLine ends the file with a line break, and Close flushes the text and releases
            ' the file.
            dataWriter2.WriteLine(list0)
            dataWriter2.Close()

36:         Form1.Button_draw.Enabled = True
            ' Both buttons are reset to the standard control color once the run is complete.
            Run.BackColor = SystemColors.Control
            Form1.Button_draw.BackColor = SystemColors.Control
35:         Cursor.Current = Cursors.Default
        End If
    End Sub

End Class
