Imports System.IO
Imports System.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Twin of TextBox_A2_TextChanged for the x width: csx (S3) may not exceed half of A1, and a
    ''' zero width leaves only the yz plane.
    ''' </summary>
    Private Sub TextBox_A1_TextChanged(sender As Object, e As EventArgs)
        If TextBox_A1.Text = Chr(&H2D) Or Not IsNumeric(TextBox_A1.Text) Then Exit Sub
        If TextBox_S3.Enabled And TextBox_S3.Text <> "" And TextBox_A1.Text <> 0 Then
            If Math.Abs(CSng(TextBox_S3.Text)) > CSng(TextBox_A1.Text) / 2 Then
                MessageBox.Show(msg1_41, "Caution", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                TextBox_S3.Text = "0.0"
            End If
        End If
        Dim zero As Boolean = Single.Parse(CSng(TextBox_A1.Text).ToString("##0.0###").Trim) = 0
        If zero Then
            RadioButton_yz.Enabled = True
            RadioButton_yz.Checked = True
        End If
        RadioButton_xz.Enabled = Not zero
        For Each t As TextBox In {TextBox_S3, TextBox_F2, TextBox_F4, TextBox_F6, TextBox_L2, TextBox_L4, TextBox_L6}
            t.Enabled = Not zero
        Next
        RadioButton_xy.Enabled = RadioButton_xz.Enabled And RadioButton_yz.Enabled
        If Cancel_M.Visible Then Add_M0.Visible = True
        If Cancel_B.Visible Then Add_B0.Visible = True
        If Cancel_F.Visible Then Add_F0.Visible = True
        If Cancel_L.Visible Then Add_L0.Visible = True
        Button_draw.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    ''' <summary>
    ''' "Abbe": the ab box (TextBox_M5) takes a value only while this is checked.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        TextBox_M5.Enabled = CheckBox1.Checked
        If Cancel_M.Visible Then Add_M0.Visible = True
    End Sub

    Private Sub Button_exit_Click(sender As Object, e As EventArgs) Handles Button_exit.Click
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        End
    End Sub

    ''' <summary>
    ''' Opens the source setting window of the chosen solver; its Return brings this form back.
    ''' </summary>
    Private Sub Button_next_Click(sender As Object, e As EventArgs) Handles Button_next.Click
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Me.Hide()
        If ListBox1.SelectedIndex = 0 Then
            Form2.Show()
        ElseIf ListBox1.SelectedIndex = 1 Then
            Form3.Show()
        Else
            Form4.Show()
        End If
    End Sub

    ''' <summary>
    ''' The structure file (wsems.dat layout): the A and S lines under their headers, then sa0 with
    ''' the M, L, F and B blocks.
    ''' </summary>
    Sub Str_write(fn As String)
        Dim sw As New StreamWriter(fn, False, Encoding.GetEncoding("shift_jis"))
        sw.NewLine = vbCrLf
        sw.WriteLine("*      wdx(um)   wdy(um)   dxy(um)    dz(um)")
        sw.WriteLine(Fmt(TextBox_A1, 10) + Fmt(TextBox_A2, 10) + Fmt(TextBox_A3, 10) + Fmt(TextBox_A4, 10))
        sw.WriteLine("*      stx(um)   sty(um)   csx(um)   csy(um)")
        sw.WriteLine(Fmt(TextBox_S1, 10) + Fmt(TextBox_S2, 10) + Fmt(TextBox_S3, 10) + Fmt(TextBox_S4, 10))
        sw.WriteLine(sa0)
        sw.Close()
    End Sub

    ''' <summary>
    ''' Reads a structure file back as Transfer reads the same blocks: each list ends at a line
    ''' starting with "*", the B list at the end of the file; a "c" row of B is kept as "c".
    ''' </summary>
    Sub Str_read(fn As String)
        Dim sr As New StreamReader(New FileStream(fn, FileMode.Open, FileAccess.Read, FileShare.ReadWrite), Encoding.GetEncoding("shift_jis"))
        Dim w() As String, txt As String
        Try
            sr.ReadLine()
            w = sr.ReadLine().Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            TextBox_A1.Text = w(0)
            TextBox_A2.Text = w(1)
            TextBox_A3.Text = w(2)
            TextBox_A4.Text = w(3)
            sr.ReadLine()
            w = sr.ReadLine().Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            TextBox_S1.Text = w(0)
            TextBox_S2.Text = w(1)
            TextBox_S3.Text = w(2)
            TextBox_S4.Text = w(3)
            sr.ReadLine()
            txt = sr.ReadLine()
            For Each lb As ListBox In {HScrolledListBox_M, HScrolledListBox_L, HScrolledListBox_F}
                lb.Items.Clear()
                Do While txt.Substring(0, 1) <> "*"
                    lb.Items.Add(txt)
                    txt = sr.ReadLine()
                Loop
                txt = sr.ReadLine()
            Next
            HScrolledListBox_B.Items.Clear()
            Do While txt <> ""
                If txt.Substring(0, 1) = "c" Then txt = "c"
                HScrolledListBox_B.Items.Add(txt)
                txt = sr.ReadLine()
            Loop
        Finally
            sr.Close()
        End Try
    End Sub

    Private Sub Open_Click(sender As Object, e As EventArgs) Handles Open.Click
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        With OpenFileDialog1
            .InitialDirectory = CurDir
            If RadioButton_E.Checked Then .Title = "File selection" Else .Title = "ファイルの選択"
            .CheckFileExists = True
            .RestoreDirectory = True
            .Filter = "File pattern (wsems*.dat)|wsems*.dat"
            .FileName = "wsems.dat"
        End With
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Try
            Str_read(OpenFileDialog1.FileName)
        Catch ex As Exception
            MessageBox.Show(msg1_c08, "Caution", MessageBoxButtons.OK)
        End Try
        Check_M()
        Check_B()
        Check_F()
        Check_L()
        Check_F()
        Check_M()
        For Each lb As ListBox In {HScrolledListBox_M, HScrolledListBox_B, HScrolledListBox_F, HScrolledListBox_L}
            If lb.Items.Count > 0 Then lb.SelectedIndex = 0
        Next
        Button_draw.BackColor = Color.FromArgb(255, 192, 192)
        Strct()
    End Sub

    Private Sub Save_Click(sender As Object, e As EventArgs) Handles Save.Click
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        With SaveFileDialog1
            .InitialDirectory = CurDir
            If RadioButton_E.Checked Then .Title = "File selection" Else .Title = "ファイルの選択"
            .CheckFileExists = False
            .RestoreDirectory = True
            .Filter = "File pattern (wsems*.dat)|wsems*.dat"
            .FileName = "wsems.dat"
        End With
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Sa_0()
        Str_write(SaveFileDialog1.FileName)
    End Sub

    ''' <summary>
    ''' Writes CurDir\wsems.dat, runs ems.exe and waits for it, then shows the material numbers of
    ''' the chosen plane in wscnt.exe (as Form6's Draw does for one sub.dat block).
    ''' </summary>
    Private Sub Button_draw_Click(sender As Object, e As EventArgs) Handles Button_draw.Click
        Dim ProcHdl, ExitCode, exeProcess As Long
        Dim mem As Single, md As String, stp As String = "0.01"
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Sa_check()
        If kst = 1 Then Exit Sub
        Cursor.Current = Cursors.WaitCursor
        Str_write(CurDir + "\wsems.dat")

        exeProcess = Shell("""" + CurDir + "\ems.exe""", AppWinStyle.MinimizedFocus)
        ProcHdl = OpenProcess(PROCESS_QUERY_INFORMATION, True, exeProcess)
        Dim Proc As Process = Process.GetProcessById(CType(exeProcess, Integer))
        Do
            GetExitCodeProcess(ProcHdl, ExitCode)
            Application.DoEvents()
            If ExitCode <> STILL_ACTIVE Then Exit Do
            Try
                Proc.Refresh()
            Catch ex As Exception
                Exit Do
            End Try
        Loop While ExitCode = STILL_ACTIVE
        CloseHandle(ProcHdl)

        ' The step is a third of the plane's larger side, rounded down to 10, 5, 2, 1 ... 0.01, as
        ' the solver runs choose it.
        If RadioButton_xy.Checked Then
            md = "m_xy " + CStr(NumericUpDown_xy.Value)
            mem = Math.Max(CSng(TextBox_A1.Text), CSng(TextBox_A2.Text)) / 3
        ElseIf RadioButton_yz.Checked Then
            md = "m_yz 0"
            mem = Math.Max(CSng(TextBox_A2.Text), sumtk) / 3
        Else
            md = "m_xz 0"
            mem = Math.Max(CSng(TextBox_A1.Text), sumtk) / 3
        End If
        For Each v As String In {"10", "5", "2", "1", "0.5", "0.2", "0.1", "0.05", "0.02"}
            If mem >= Val(v) Then stp = v : Exit For
        Next
        Shell("""" + CurDir + "\wscnt.exe"" " + md + " " + stp + " " + CStr(kuse), AppWinStyle.NormalFocus)
        Button_draw.BackColor = SystemColors.Control
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shows the chosen input/output file in Form9 with its definition, as Form2's list does; the
    ''' .out files also get their picture in Form10 and the draw button.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(sender As Object, e As EventArgs) Handles ListBox2.DoubleClick
        Dim i As Integer = ListBox2.SelectedIndex
        kfrm = 1
        ' Items 0 to 17 are the file names; the last item names no file. Items 3 to 17 can be
        ' drawn and have a picture 1_tNN.png.
        If i >= 0 And i <= 17 Then
            View9(Me, 528, CurDir & "\" & CStr(ListBox2.Items(i)), {msg1_t00, msg1_t01, msg1_t02, msg1_t03, msg1_t04, msg1_t05, msg1_t06,
                msg1_t07, msg1_t08, msg1_t09, msg1_t10, msg1_t11, msg1_t12, msg1_t13, msg1_t14, msg1_t15, msg1_t16, msg1_t17}(i),
                If(i >= 3, CurDir & "\picture\1_t" & i.ToString("00") & ".png", ""), i >= 3)
        Else
            View9(Me, 528, "", Form9.TextBox1.Text, "", False)
        End If
    End Sub

    Private Sub ListBox2_MouseEnter(sender As Object, e As EventArgs) Handles ListBox2.MouseEnter
        Dim formPoint As Point = PointToClient(Cursor.Position)
        ToolTip1.Show(msg1_30, Me, ListBox2.Right, formPoint.Y + 20, 3000)
        ListBox2.Height = 320
    End Sub

    Private Sub ListBox2_MouseLeave(sender As Object, e As EventArgs) Handles ListBox2.MouseLeave
        ListBox2.Height = 34
        ToolTip1.Show("", Me, ListBox2.Right, 20, 30)
    End Sub

    Private Sub ListBox2_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ListBox2.DrawItem
        Row_draw(ListBox2, e)
    End Sub

End Class
