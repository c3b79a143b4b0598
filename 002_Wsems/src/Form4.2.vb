' Collects solver inputs from this form and from Form1, writes them as fixed-width Shift-JIS text
' to wsb.dat, starts wsb.exe for the xz or yz plane, and polls it until it exits while showing the
' elapsed seconds. After the run it writes the same parameters, without the sa0 line, to
' wsb_ems.dat. Transfer_Click reads a file in that layout back into the same controls, then
' enables or disables the plane choice and related fields according to whether TextBox_A1 or
' TextBox_A2 is zero. The two EnabledChanged handlers keep one plane selectable. Module-level
' state such as kcg, kst, sa0, sumtk, kuse, tpth, nvalue and kfrm is shared with code outside
' these methods.
Imports System.IO
Imports System.Text
Imports System.Runtime.InteropServices

Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Steps run in a fixed order: validate the lists, optionally re-check them, call Sa_check,
    ''' write wsb.dat, pick a step size, launch and wait for wsb.exe, call Wsems_pth, then write
    ''' wsb_ems.dat.
    ''' </summary>
    Private Sub Run_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Run.Click
        Dim fn2 As String
        Dim c As String
        Dim mjrfile As String
        Dim r0, r, r1, r2, r3, r4, r5, r6, r7, r8 As String
        Dim ct As Long
        Dim yn As Long
        Dim add_path As String
        Dim ows As Integer

        Dim tenc As System.Text.Encoding

        ' If any one of the four Form1 lists is disabled, the run stops here with a message and
        ' nothing is written.
        If Form1.HScrolledListBox_M.Enabled = False Or Form1.HScrolledListBox_B.Enabled = False Or Form1.HScrolledListBox_F.Enabled = False Or Form1.HScrolledListBox_L.Enabled = False Then
            MessageBox.Show(CStr(msg1_c11), "Caution", MessageBoxButtons.OK)
            Exit Sub
        End If

        ' The Check routines run in this fixed sequence, with F and M called twice, only when kcg
        ' is 1. kcg is then cleared so the next run skips them.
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


        ' kst is read right after Sa_check; a value of 1 jumps to the end before the cursor, draw
        ' button or any file is touched.
        If kst = 1 Then GoTo label_99
        Cursor.Current = Cursors.WaitCursor
        Dim startTime As DateTime = DateTime.Now

        ' The draw button stays disabled for the whole run and is given back only at the end or in
        ' the Catch below.
        Form1.Button_draw.Enabled = False

        add_path = CurDir + "\" + "wsb.dat"
        fn2 = Path.GetFileName(add_path)
        ' Passing False overwrites any existing wsb.dat instead of appending to it.
        Dim writer As StreamWriter = New StreamWriter(add_path, False, Encoding.GetEncoding("shift_jis"))
        Try
        r = "** wsb.dat"
        r0 = r
        ' Each block is a '*' label line followed by one data line. Transfer_Click finds the data
        ' by line position, so the block order and the label lines must be kept.
        r = "*      ncy(>0)    wb(um)   kfl(0,1)  kot        ms       ity"
        r0 = r0 & vbCrLf & r
        r = NumericUpDown_G1.Text
        ' Each field must convert with CInt or CSng. Text that does not convert throws before the
        ' file is complete; wsb.dat is then closed and the draw button given back.
        r1 = CInt(r).ToString("#0").Trim
        c = TextBox_G2.Text
        r2 = CSng(c).ToString("##0.0###").Trim
        ' SelectedIndex is -1 when nothing is selected; that case is written as 0.
        c = ListBox_G3.SelectedIndex
        If c = "-1" Then c = "0"
        r3 = CInt(c).ToString("0").Trim
        r = NumericUpDown_G4.Text
        r4 = CInt(r).ToString("#0").Trim
        r = NumericUpDown_G5.Text
        r5 = CInt(r).ToString("#0").Trim
        c = ListBox_G6.SelectedIndex
        If c = "-1" Then c = "0"
        r6 = CInt(c).ToString("0").Trim
        ' Each value is right-aligned in 10 characters, so "2.5" becomes seven spaces then "2.5".
        ' Transfer_Click splits on spaces, so each value needs at least one leading pad space to
        ' stay separate.
        r = r1.PadLeft(10) + r2.PadLeft(10) + r3.PadLeft(10) + r4.PadLeft(10) + r5.PadLeft(10) + r6.PadLeft(10)
        r0 = r0 & vbCrLf & r
        r = "*      wdx(um)   wdy(um)   dxy(um)    dz(um)"
        r0 = r0 & vbCrLf & r
        c = Form1.TextBox_A1.Text
        r1 = CSng(c).ToString("##0.0###").Trim
        c = Form1.TextBox_A2.Text
        r2 = CSng(c).ToString("##0.0###").Trim
        c = Form1.TextBox_A3.Text
        r3 = CSng(c).ToString("##0.0###").Trim
        c = Form1.TextBox_A4.Text
        ' In this block the TextBox_A4 value is held in r5, and the row is built from r1, r2, r3
        ' and r5.
        r5 = CSng(c).ToString("##0.0###").Trim
        r = r1.PadLeft(10) + r2.PadLeft(10) + r3.PadLeft(10) + r5.PadLeft(10)
        r0 = r0 & vbCrLf & r
        r = "*      Lam(um)    th(deg)   fi(deg)  kps"
        r0 = r0 & vbCrLf & r
        c = TextBox_I1.Text
        r1 = CSng(c).ToString("##0.0###").Trim
        c = TextBox_I2.Text
        ' The angle format keeps up to three decimals: 45 gives "45.0" and 12.34567 gives
        ' "12.346".
        r2 = CSng(c).ToString("###0.0##").Trim
        c = TextBox_I3.Text
        r3 = CSng(c).ToString("###0.0##").Trim
        c = ListBox_I4.SelectedIndex
        If c = "-1" Then c = "0"
        r4 = CInt(c).ToString("0").Trim
        r = r1.PadLeft(10) + r2.PadLeft(10) + r3.PadLeft(10) + r4.PadLeft(10)
        r0 = r0 & vbCrLf & r
        r = "*      wx0(um)   wy0(um)   xrm(rim)  yrm(rim)  sx0(um)   sy0(um)   dfc(um)   kap"
        r0 = r0 & vbCrLf & r
        c = TextBox_I5.Text
        r1 = CSng(c).ToString("##0.0###").Trim
        c = TextBox_I6.Text
        r2 = CSng(c).ToString("##0.0###").Trim
        c = TextBox_I7.Text
        r3 = CSng(c).ToString("##0.0###").Trim
        c = TextBox_I8.Text
        r4 = CSng(c).ToString("##0.0###").Trim
        c = TextBox_I9.Text
        r5 = CSng(c).ToString("##0.0###").Trim
        c = TextBox_Ia.Text
        r6 = CSng(c).ToString("##0.0###").Trim
        c = TextBox_Ib.Text
        r7 = CSng(c).ToString("##0.0###").Trim
        c = ListBox_Ic.SelectedIndex
        If c = "-1" Then c = "0"
        r8 = CInt(c).ToString("0").Trim
        r = r1.PadLeft(10) + r2.PadLeft(10) + r3.PadLeft(10) + r4.PadLeft(10) + r5.PadLeft(10) + r6.PadLeft(10) + r7.PadLeft(10) + r8.PadLeft(10)
        r0 = r0 & vbCrLf & r
        r = "*      stx(um)   sty(um)   csx(um)   csy(um)"
        r0 = r0 & vbCrLf & r
        c = Form1.TextBox_S1.Text
        r1 = CSng(c).ToString("##0.0###").Trim
        c = Form1.TextBox_S2.Text
        r2 = CSng(c).ToString("##0.0###").Trim
        c = Form1.TextBox_S3.Text
        r3 = CSng(c).ToString("##0.0###").Trim
        c = Form1.TextBox_S4.Text
        r4 = CSng(c).ToString("##0.0###").Trim
        r = r1.PadLeft(10) + r2.PadLeft(10) + r3.PadLeft(10) + r4.PadLeft(10)
        r0 = r0 & vbCrLf & r
        ' sa0 is the last line, and only wsb.dat gets it; wsb_ems.dat below ends after the stx
        ' block.
        r0 = r0 & vbCrLf & sa0
        writer.WriteLine(r0)
        Catch
            ' Restores the button and cursor before rethrowing, so a bad field leaves the UI
            ' usable.
            Form1.Button_draw.Enabled = True
            Cursor.Current = Cursors.Default
            Throw
        Finally
            writer.Close()
        End Try

        Dim stpy As Single
        Dim stpx As Single

        ' The y step below is based on TextBox_A1 and the x step on TextBox_A2.
        stpy = CType(Form1.TextBox_A1.Text, Single)
        stpx = CType(Form1.TextBox_A2.Text, Single)

        Dim rch As Single
        ' The y-plane step is a third of the larger of stpy and sumtk, rounded down to 10, 5, 2,
        ' 1 ... 0.02, with 0.01 as the floor. For example, stpy 30 and sumtk 12 give rch
        ' 10 and a step of "10", and stpy 4.5 gives 1.5 and a step of "1". r1 is only passed to
        ' the solver for the xz run.
        rch = CType(Math.Max(stpy, sumtk) / 3.0, Single)
        If rch >= 10.0 Then
            r1 = "10"
        ElseIf rch >= 5.0 Then
            r1 = "5"
        ElseIf rch >= 2.0 Then
            r1 = "2"
        ElseIf rch >= 1.0 Then
            r1 = "1"
        ElseIf rch >= 0.5 Then
            r1 = "0.5"
        ElseIf rch >= 0.2 Then
            r1 = "0.2"
        ElseIf rch >= 0.1 Then
            r1 = "0.1"
        ElseIf rch >= 0.05 Then
            r1 = "0.05"
        ElseIf rch >= 0.02 Then
            r1 = "0.02"
        Else
            r1 = "0.01"
        End If

        Dim rwd As Single
        ' Unlike rch, the thresholds test half of rwd. For example, stpx 30 and sumtk 12 give rwd
        ' 10, half 5 and a step of "5"; stpx 1.2 and sumtk 0.3 give rwd 0.4, half 0.2 and "0.2".
        ' r2 is only passed for the yz run.
        rwd = CType(Math.Max(stpx, sumtk) / 3.0, Single)
        If (rwd / 2.0) >= 10.0 Then
            r2 = "10"
        ElseIf (rwd / 2.0) >= 5.0 Then
            r2 = "5"
        ElseIf (rwd / 2.0) >= 2.0 Then
            r2 = "2"
        ElseIf (rwd / 2.0) >= 1.0 Then
            r2 = "1"
        ElseIf (rwd / 2.0) >= 0.5 Then
            r2 = "0.5"
        ElseIf (rwd / 2.0) >= 0.2 Then
            r2 = "0.2"
        ElseIf (rwd / 2.0) >= 0.1 Then
            r2 = "0.1"
        ElseIf (rwd / 2.0) >= 0.05 Then
            r2 = "0.05"
        ElseIf (rwd / 2.0) >= 0.02 Then
            r2 = "0.02"
        Else
            r2 = "0.01"
        End If


        tenc = System.Text.Encoding.GetEncoding("shift_jis")
        ' Rewrites wsb.dat with the same r0 text. WriteAllText adds no line break, so the file now
        ' ends without the trailing CRLF that WriteLine wrote.
        File.WriteAllText((CurDir + "\" + "wsb.dat"), r0, tenc)

        Dim pro1 As Process
        If RadioButton_xz.Checked = True Then
            ' The command line is the quoted exe path, then the plane word, the chosen step and
            ' kuse, separated by single spaces.
            c = """" + CurDir + "\" + "wsb.exe""" + " " + "wsb_xz" + " " + r1 + " " + CStr(kuse)
        Else
            c = """" + CurDir + "\" + "wsb.exe""" + " " + "wsb_yz" + " " + r2 + " " + CStr(kuse)
        End If
        ows = 1
        ' Shell returns the new process id at once, without waiting for it to finish.
        ct = Shell(c, ows)

        Dim hndl As Long
        ' The handle is opened with query rights so GetExitCodeProcess can read the exit status in
        ' the loop.
        hndl = OpenProcess(PROCESS_QUERY_INFORMATION, True, CUInt(ct))

        pro1 = System.Diagnostics.Process.GetProcessById(CInt(ct))
        ' Run is disabled during the wait because DoEvents below lets clicks through, which could
        ' otherwise start a second run.
        Run.Enabled = False

        ' Busy-polls the process. DoEvents keeps the window painting and the elapsed-time box
        ' updating.
        Do
            Dim exitCode As Long
            GetExitCodeProcess(CType(hndl, IntPtr), exitCode)
            Application.DoEvents()
            ' The loop ends as soon as the exit code is anything other than STILL_ACTIVE.
            If exitCode <> STILL_ACTIVE Then Exit Do
            Try
                ' Refresh throws once the process can no longer be found, which also ends the
                ' wait.
                pro1.Refresh()
            Catch ex As Exception
                Exit Do
            End Try

            Dim nowTime As DateTime = DateTime.Now
            Dim diffTime As TimeSpan = nowTime - startTime
            ' "###0" rounds to whole seconds, so 12.6 s shows as "13 s".
            Form1.TextBox1.Text = Format(CDbl(diffTime.TotalSeconds), "###0") + " s"
        Loop
        ' The handle from OpenProcess is released only after the loop has ended.
        yn = CloseHandle(CType(hndl, IntPtr))
        Run.Enabled = True

        ' Wsems_pth is called only after wsb.exe has exited and before wsb_ems.dat is written.
        Call Wsems_pth()

        add_path = CurDir + "\" + "wsb_ems.dat"
        mjrfile = Path.GetFileName(add_path)
        ' No Try here: a value that fails to convert throws with the draw button still disabled
        ' and this writer left open.
        Dim writer_ As StreamWriter = New StreamWriter(add_path, False, Encoding.GetEncoding("shift_jis"))

        ' The header still reads "** wsb.dat"; the lines follow the same layout as above, except
        ' that TextBox_A4 goes through r4.
        r = "** wsb.dat"
        r0 = r
        r = "*      ncy(>0)    wb(um)   kfl(0,1)  kot        ms       ity"
        r0 = r0 & vbCrLf & r
        r = NumericUpDown_G1.Text
        r1 = CInt(r).ToString("#0").Trim
        c = TextBox_G2.Text
        r2 = CSng(c).ToString("##0.0###").Trim
        c = ListBox_G3.SelectedIndex
        If c = "-1" Then c = "0"
        r3 = CInt(c).ToString("0").Trim
        r = NumericUpDown_G4.Text
        r4 = CInt(r).ToString("#0").Trim
        r = NumericUpDown_G5.Text
        r5 = CInt(r).ToString("#0").Trim
        c = ListBox_G6.SelectedIndex
        If c = "-1" Then c = "0"
        r6 = CInt(c).ToString("0").Trim
        r = r1.PadLeft(10) + r2.PadLeft(10) + r3.PadLeft(10) + r4.PadLeft(10) + r5.PadLeft(10) + r6.PadLeft(10)
        r0 = r0 & vbCrLf & r
        r = "*      wdx(um)   wdy(um)   dxy(um)    dz(um)"
        r0 = r0 & vbCrLf & r
        c = Form1.TextBox_A1.Text
        r1 = CSng(c).ToString("##0.0###").Trim
        c = Form1.TextBox_A2.Text
        r2 = CSng(c).ToString("##0.0###").Trim
        c = Form1.TextBox_A3.Text
        r3 = CSng(c).ToString("##0.0###").Trim
        c = Form1.TextBox_A4.Text
        r4 = CSng(c).ToString("##0.0###").Trim
        r = r1.PadLeft(10) + r2.PadLeft(10) + r3.PadLeft(10) + r4.PadLeft(10)
        r0 = r0 & vbCrLf & r
        r = "*      Lam(um)    th(deg)   fi(deg)  kps"
        r0 = r0 & vbCrLf & r
        c = TextBox_I1.Text
        r1 = CSng(c).ToString("##0.0###").Trim
        c = TextBox_I2.Text
        r2 = CSng(c).ToString("###0.0##").Trim
        c = TextBox_I3.Text
        r3 = CSng(c).ToString("###0.0##").Trim
        c = ListBox_I4.SelectedIndex
        If c = "-1" Then c = "0"
        r4 = CInt(c).ToString("0").Trim
        r = r1.PadLeft(10) + r2.PadLeft(10) + r3.PadLeft(10) + r4.PadLeft(10)
        r0 = r0 & vbCrLf & r
        r = "*      wx0(um)   wy0(um)   xrm(rim)  yrm(rim)  sx0(um)   sy0(um)   dfc(um)   kap"
        r0 = r0 & vbCrLf & r
        c = TextBox_I5.Text
        r1 = CSng(c).ToString("##0.0###").Trim
        c = TextBox_I6.Text
        r2 = CSng(c).ToString("##0.0###").Trim
        c = TextBox_I7.Text
        r3 = CSng(c).ToString("##0.0###").Trim
        c = TextBox_I8.Text
        r4 = CSng(c).ToString("##0.0###").Trim
        c = TextBox_I9.Text
        r5 = CSng(c).ToString("##0.0###").Trim
        c = TextBox_Ia.Text
        r6 = CSng(c).ToString("##0.0###").Trim
        c = TextBox_Ib.Text
        r7 = CSng(c).ToString("##0.0###").Trim
        c = ListBox_Ic.SelectedIndex
        If c = "-1" Then c = "0"
        r8 = CInt(c).ToString("0").Trim
        r = r1.PadLeft(10) + r2.PadLeft(10) + r3.PadLeft(10) + r4.PadLeft(10) + r5.PadLeft(10) + r6.PadLeft(10) + r7.PadLeft(10) + r8.PadLeft(10)
        r0 = r0 & vbCrLf & r
        r = "*      stx(um)   sty(um)   csx(um)   csy(um)"
        r0 = r0 & vbCrLf & r
        c = Form1.TextBox_S1.Text
        r1 = CSng(c).ToString("##0.0###").Trim
        c = Form1.TextBox_S2.Text
        r2 = CSng(c).ToString("##0.0###").Trim
        c = Form1.TextBox_S3.Text
        r3 = CSng(c).ToString("##0.0###").Trim
        c = Form1.TextBox_S4.Text
        r4 = CSng(c).ToString("##0.0###").Trim
        r = r1.PadLeft(10) + r2.PadLeft(10) + r3.PadLeft(10) + r4.PadLeft(10)
        r0 = r0 & vbCrLf & r
        writer_.WriteLine(r0)
        writer_.Close()

        ' Returns the draw button and resets the highlight colours of both buttons once the output
        ' files exist.
        Form1.Button_draw.Enabled = True

        Run.BackColor = SystemColors.Control
        Form1.Button_draw.BackColor = SystemColors.Control
        Cursor.Current = Cursors.Default
' Target of the kst early exit; nothing after it runs.
label_99:
    End Sub

    ''' <summary>
    ''' Whenever one plane is disabled, the other is enabled and checked, so a plane stays selected
    ''' for Run_Click. A dialog that disables the whole form leaves the plane.
    ''' </summary>
    Private Sub RadioButton_xz_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton_xz.EnabledChanged

        If RadioButton_xz.Enabled = False And Me.Enabled Then
            RadioButton_yz.Enabled = True
            RadioButton_yz.Checked = True
        End If
        If RadioButton_xz.Enabled And RadioButton_yz.Enabled Then
            ' ok
        End If

    End Sub

    ''' <summary>
    ''' Counterpart of the xz handler. Setting xz's Enabled to True raises xz's EnabledChanged, but
    ''' that call finds xz enabled and does nothing, so the pair does not loop.
    ''' </summary>
    Private Sub RadioButton_yz_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton_yz.EnabledChanged

        If RadioButton_yz.Enabled = False And Me.Enabled Then
            RadioButton_xz.Enabled = True
            RadioButton_xz.Checked = True
        End If
        If RadioButton_xz.Enabled And RadioButton_yz.Enabled Then
            'ok
        End If

    End Sub

    ''' <summary>
    ''' Loads a wsb*.dat chosen by the user into the controls, then sets the plane buttons and
    ''' per-axis fields from the loaded A1 and A2 widths.
    ''' </summary>
    Private Sub Transfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Transfer.Click
        Dim strData As String
        Dim strResult As String
        Dim dlgResult As DialogResult
        Dim arr() As String
        ' Tokens are stored from index 1. The array is not cleared between rows, so a row with
        ' fewer tokens keeps the previous row's values in the higher slots.
        Dim str_tmp(100) As String
        Dim iSpace As Integer
        Dim wsec As String

        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        ' From here on, any failing statement is skipped and execution continues, such as a bad
        ' conversion or an out-of-range SelectedIndex.
        On Error Resume Next
        With OpenFileDialog1
            ' The dialog title follows the language chosen on Form1.
            If Form1.RadioButton_E.Checked = True Then
                .Title = "File selection"
            Else
                .Title = "ファイルの選択"
            End If
            .CheckFileExists = True
            .RestoreDirectory = True
            .Filter = "File pattern (wsb*.dat)|wsb*.dat"
            .FileName = ""
        End With

        dlgResult = OpenFileDialog1.ShowDialog()
        If dlgResult = DialogResult.OK Then

            tpth = OpenFileDialog1.FileName

            ' FileShare.ReadWrite lets the file open even while another process has it open for
            ' writing.
            Dim iStream As New FileStream(tpth, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Dim iEncoding As Encoding = System.Text.Encoding.GetEncoding("shift_jis")
            Dim iReader As New StreamReader(iStream, iEncoding)

            ' The first two lines are the "**" header and the first label line; the third holds
            ' the ncy row.
            strData = iReader.ReadLine()
            strData = iReader.ReadLine()
            strData = iReader.ReadLine()
            ' Splitting on single spaces yields empty strings for the padding, and those are
            ' dropped.
            arr = Split(strData, " ")
            iSpace = 1
            For Each s As String In arr
                If s = "" Then
                Else
                    str_tmp(iSpace) = s
                    iSpace = iSpace + 1
                End If
            Next
            NumericUpDown_G1.Text = str_tmp(1).Trim
            TextBox_G2.Text = str_tmp(2).Trim
            ListBox_G3.SelectedIndex = CInt(str_tmp(3).Trim)
            NumericUpDown_G4.Text = str_tmp(4).Trim
            NumericUpDown_G5.Text = str_tmp(5).Trim
            ListBox_G6.SelectedIndex = CInt(str_tmp(6).Trim)


            ' Each later block first discards its '*' label line, then reads and splits its data
            ' line.
            strData = iReader.ReadLine()
            strData = iReader.ReadLine()
            arr = Split(strData, " ")
            iSpace = 1
            For Each s As String In arr
                If s = "" Then
                Else
                    str_tmp(iSpace) = s
                    iSpace = iSpace + 1
                End If
            Next
            Form1.TextBox_A1.Text = str_tmp(1).Trim
            Form1.TextBox_A2.Text = str_tmp(2).Trim
            Form1.TextBox_A3.Text = str_tmp(3).Trim
            Form1.TextBox_A4.Text = str_tmp(4).Trim

            strData = iReader.ReadLine()
            strData = iReader.ReadLine()
            arr = Split(strData, " ")
            iSpace = 1
            For Each s As String In arr
                If s = "" Then
                Else
                    str_tmp(iSpace) = s
                    iSpace = iSpace + 1
                End If
            Next
            TextBox_I1.Text = str_tmp(1).Trim
            TextBox_I2.Text = str_tmp(2).Trim
            TextBox_I3.Text = str_tmp(3).Trim
            ListBox_I4.SelectedIndex = CInt(str_tmp(4).Trim)

            strData = iReader.ReadLine()
            strData = iReader.ReadLine()
            arr = Split(strData, " ")
            iSpace = 1
            For Each s As String In arr
                If s = "" Then
                Else
                    str_tmp(iSpace) = s
                    iSpace = iSpace + 1
                End If
            Next
            TextBox_I5.Text = str_tmp(1).Trim
            TextBox_I6.Text = str_tmp(2).Trim
            TextBox_I7.Text = str_tmp(3).Trim
            TextBox_I8.Text = str_tmp(4).Trim
            TextBox_I9.Text = str_tmp(5).Trim
            TextBox_Ia.Text = str_tmp(6).Trim
            TextBox_Ib.Text = str_tmp(7).Trim
            ListBox_Ic.SelectedIndex = CInt(str_tmp(8).Trim)

            strData = iReader.ReadLine()
            strData = iReader.ReadLine()
            arr = Split(strData, " ")
            iSpace = 1
            For Each s As String In arr
                If s = "" Then
                Else
                    str_tmp(iSpace) = s
                    iSpace = iSpace + 1
                End If
            Next
            Form1.TextBox_S1.Text = str_tmp(1).Trim
            Form1.TextBox_S2.Text = str_tmp(2).Trim
            Form1.TextBox_S3.Text = str_tmp(3).Trim
            Form1.TextBox_S4.Text = str_tmp(4).Trim

            ' Reading stops after the stx row; the sa0 line that follows in wsb.dat is never read.
            iReader.Dispose()

        End If

        ' This reset and the checks below run even when the dialog was cancelled. They then apply
        ' to the values already in A1 and A2.
        RadioButton_yz.Enabled = True 'default
        RadioButton_yz.Checked = True 'default
        RadioButton_xz.Enabled = True 'default
        RadioButton_xz.Checked = True 'default

        strResult = Form1.TextBox_A2.Text
        wsec = CSng(strResult).ToString("##0.0###").Trim

        ' A zero A2 width allows only the xz plane and disables S4, I6, I8 and Ia. Disabling yz
        ' also fires its EnabledChanged handler, which re-enables and checks xz.
        If Single.Parse(wsec) = 0 Then
            RadioButton_yz.Enabled = False
            RadioButton_yz.Checked = False
            RadioButton_xz.Enabled = True
            RadioButton_xz.Checked = True
            Form1.TextBox_S4.Enabled = False
            TextBox_I6.Enabled = False
            TextBox_I8.Enabled = False
            TextBox_Ia.Enabled = False
        Else
            RadioButton_yz.Enabled = True
            RadioButton_yz.Checked = True
            Form1.TextBox_S4.Enabled = True
            TextBox_I6.Enabled = True
            TextBox_I8.Enabled = True
            TextBox_Ia.Enabled = True
        End If

        strResult = Form1.TextBox_A1.Text
        wsec = CSng(strResult).ToString("##0.0###").Trim

        ' Combined results: both widths non-zero leaves xz checked, and only A1 zero leaves yz
        ' checked. With both zero, disabling xz here makes its handler enable and check yz, so yz
        ' ends selected and all eight axis fields are disabled.
        If Single.Parse(wsec) = 0 Then
            RadioButton_xz.Enabled = False
            RadioButton_xz.Checked = False
            RadioButton_yz.Enabled = True
            RadioButton_yz.Checked = True
            Form1.TextBox_S3.Enabled = False
            TextBox_I5.Enabled = False
            TextBox_I7.Enabled = False
            TextBox_I9.Enabled = False
        Else
            RadioButton_xz.Enabled = True
            RadioButton_xz.Checked = True
            Form1.TextBox_S3.Enabled = True
            TextBox_I5.Enabled = True
            TextBox_I7.Enabled = True
            TextBox_I9.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Help appears only when the value equals nvalue. nvalue is refreshed at the end of every
    ''' double-click, so after the value has changed, the first double-click only records it and a
    ''' second one shows the help.
    ''' </summary>
    Private Sub NumericUpDown_G1_doubleclick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown_G1.DoubleClick

        If NumericUpDown_G1.Value = nvalue Then
            Form7.Hide()
            Form9.Hide()
            Form10.Hide()
            Form7.Show()
            Form7.StartPosition = FormStartPosition.Manual
            ' The help window is placed 285 pixels to the right of this form, level with its top.
            Form7.Location = Me.Location + New Point(285, 0)
            Dim picPath As String
            picPath = CurDir + "\" + "picture\4_g01.png"
            If File.Exists(picPath) Then
                Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
                Dim oldImg As Image = Form7.PictureBox1.Image
                ' The new image is assigned before the old one is disposed, so the picture box
                ' never holds a disposed image.
                Form7.PictureBox1.Image = Image.FromFile(picPath)
                If oldImg IsNot Nothing Then oldImg.Dispose()
                ' A second stream is opened only to read the image size, and the box height is set
                ' to keep the aspect ratio. For example, a 400-pixel-wide box and an 800x600 image
                ' give a height of 300.
                Using fs As New FileStream(picPath, FileMode.Open, FileAccess.Read), img As Image = Image.FromStream(fs)
                    Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
                End Using
            Else
                ' With no picture file, the box gets zero height and the window is sized to the
                ' text alone.
                Form7.PictureBox1.Height = 0
            End If
            Form7.TextBox1.Text = msg4_g01
            kfrm = 4
            Call Scl7()
            ' kfrm is set to 4 before Scl7 runs, and the window height is then the text box plus
            ' the picture plus 42 pixels.
            Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
        End If
        nvalue = Convert.ToInt32(NumericUpDown_G1.Value)

    End Sub

End Class
