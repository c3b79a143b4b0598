Imports System.IO
Imports System.Text

' Shared state and helpers of Wsems: the program folder, the globals the forms share, the message
' texts (set by Form1's Eng/Jpn handlers, Form1.9.vb / Form1.10.vb), the structure checks and the
' structure block sa0 that the solver input files end with.
Module Module1

    ' kernel32 values used when waiting for the solvers (Form3.2.vb, Form4.2.vb).
    Public Const PROCESS_QUERY_INFORMATION As Integer = &H400
    Public Const STILL_ACTIVE As Integer = &H103

    ' kfrm: form that opened the help (1,2,3,4,6). kcg = 1: structure changed since the last check.
    ' knk/ksb = 1: nk.dat/sub.dat edited. khmx: longest B row seen. kuse: number of materials, the
    ' last argument of the solvers and wscnt. kst = 1: run rejected. kdsp = 1: dispersive material.
    Public kfrm, nvalue, kcg, knk, ksb, khmx, kuse, kst, kdsp As Integer
    Public DragStartIdx As Integer = -1
    Public sumtk As Single
    Public tpth, fnt0, sa0 As String
    ' Last folder name of the program folder, as the window titles show it.
    Public Fcap As String = Path.GetFileName(Application.StartupPath)
    ' Undo snapshot of the M, B, F and L rows (Strct).
    Private undo_M(), undo_B(), undo_F(), undo_L() As Object

    ' Message texts, set by Form1.9.vb (English) and Form1.10.vb (Japanese).
    Public msg1_00, msg1_01, msg1_02, msg1_02a, msg1_03, msg1_04, msg1_05, msg1_06, msg1_07, msg1_08 As String
    Public msg1_09, msg1_10, msg1_11, msg1_12, msg1_13, msg1_14, msg1_15, msg1_16, msg1_17, msg1_18 As String
    Public msg1_19, msg1_20, msg1_21, msg1_22, msg1_23, msg1_24, msg1_25, msg1_26, msg1_27, msg1_28 As String
    Public msg1_29, msg1_30, msg1_31, msg1_32, msg1_33, msg1_34, msg1_35, msg1_36, msg1_37, msg1_38 As String
    Public msg1_39, msg1_40, msg1_41, msg1_42, msg1_43, msg1_44, msg1_a01, msg1_a02, msg1_a03, msg1_a04 As String
    Public msg1_b00, msg1_b00a, msg1_b01a, msg1_b02, msg1_b03, msg1_b03a, msg1_b05, msg1_b06, msg1_b08, msg1_c01 As String
    Public msg1_c02, msg1_c03, msg1_c04, msg1_c05, msg1_c06, msg1_c07, msg1_c08, msg1_c09, msg1_c10, msg1_c11 As String
    Public msg1_c12, msg1_c13, msg1_c14, msg1_c15, msg1_c16, msg1_c17, msg1_f00, msg1_f01, msg1_f02, msg1_f03 As String
    Public msg1_f04, msg1_f05, msg1_f06, msg1_f07, msg1_f08, msg1_f08a, msg1_f09, msg1_ff00, msg1_ff01, msg1_ff02 As String
    Public msg1_ff03, msg1_ff04, msg1_ff05, msg1_ff06, msg1_ff07, msg1_ff08, msg1_ff09, msg1_ff10, msg1_ff11, msg1_ff12 As String
    Public msg1_ff13, msg1_ff14, msg1_ff15, msg1_ff16, msg1_ff17, msg1_f_1, msg1_f_2, msg1_f_2a, msg1_f_3, msg1_l00 As String
    Public msg1_l01, msg1_l01a, msg1_l01b, msg1_l02, msg1_l03, msg1_l04, msg1_l05, msg1_l06, msg1_l07, msg1_l08 As String
    Public msg1_ll00, msg1_ll01, msg1_ll02, msg1_ll03, msg1_ll04, msg1_ll05, msg1_ll06, msg1_ll07, msg1_ll08, msg1_ll09 As String
    Public msg1_m01, msg1_m02, msg1_m03, msg1_m04, msg1_m05, msg1_m06, msg1_s01, msg1_s02, msg1_s03, msg1_s04 As String
    Public msg1_t00, msg1_t01, msg1_t02, msg1_t03, msg1_t04, msg1_t05, msg1_t06, msg1_t07, msg1_t08, msg1_t09 As String
    Public msg1_t10, msg1_t11, msg1_t12, msg1_t13, msg1_t14, msg1_t15, msg1_t16, msg1_t17 As String
    Public msg2_01, msg2_02, msg2_03, msg2_04, msg2_05, msg2_06, msg2_07, msg2_08, msg2_09, msg2_10 As String
    Public msg2_11, msg2_12, msg2_c01, msg2_c02, msg2_c03, msg2_c04, msg2_c05, msg2_c06, msg2_c07, msg2_c08 As String
    Public msg2_c09, msg2_e00, msg2_e01, msg2_e02, msg2_e03, msg2_e04, msg2_e05, msg2_e06, msg2_e07a, msg2_e07b As String
    Public msg2_e07c, msg2_e08a, msg2_e08b, msg2_e08c, msg2_e09, msg2_e09a, msg2_e09b, msg2_f01, msg2_f02, msg2_f03 As String
    Public msg2_g00, msg2_g01, msg2_g02, msg2_g03, msg2_g04, msg2_g04a, msg2_g05, msg2_g05a, msg2_g06, msg2_g07 As String
    Public msg2_g08, msg2_g09, msg2_g10, msg2_g11, msg2_g12, msg2_g13, msg2_i01, msg2_i02, msg2_i02a, msg2_i02b As String
    Public msg2_i02c, msg2_i03a, msg2_i03b, msg2_i03c, msg2_i04a, msg2_i04b, msg2_i04c, msg2_i05, msg2_i06, msg2_i07 As String
    Public msg2_i08, msg2_i09, msg2_i10, msg2_i11, msg2_i12, msg2_sc01, msg2_sc02, msg2_sc03, msg2_sp01, msg2_sp02 As String
    Public msg2_sp03, msg2_t00, msg2_t01, msg2_t02, msg2_t03, msg2_t04, msg2_t05, msg2_t06, msg2_t07, msg2_t08 As String
    Public msg2_t09, msg2_t10, msg2_t11, msg2_t12, msg2_t13, msg2_t14, msg2_t15, msg2_t16, msg2_t17, msg2_t18 As String
    Public msg2_t19, msg2_t20 As String
    Public msg3_01, msg3_02, msg3_03, msg3_04, msg3_05, msg3_06, msg3_07, msg3_08, msg3_09, msg3_10 As String
    Public msg3_11, msg3_g01, msg3_g02, msg3_g03, msg3_g04, msg3_g04a, msg3_g05, msg3_g06, msg3_g07, msg3_g08 As String
    Public msg3_g09, msg3_i00, msg3_i01, msg3_i02, msg3_i03, msg3_i04, msg3_i05, msg3_i06, msg3_i07, msg3_i08 As String
    Public msg3_t00, msg3_t01, msg3_t02, msg3_t03, msg3_t04, msg3_t05, msg3_t06, msg3_t07, msg3_t08, msg3_t09 As String
    Public msg3_t10, msg3_t11, msg3_t12, msg3_t13, msg3_t14, msg3_t15 As String
    Public msg4_01, msg4_02, msg4_03, msg4_04, msg4_05, msg4_06, msg4_07, msg4_08, msg4_09, msg4_g01 As String
    Public msg4_g02, msg4_g03, msg4_g03a, msg4_g04, msg4_g05, msg4_g06, msg4_g07, msg4_g08, msg4_g09, msg4_i01 As String
    Public msg4_i02, msg4_i03, msg4_i04, msg4_i04a, msg4_i04b, msg4_i04c, msg4_i04d, msg4_i05, msg4_i06, msg4_i07 As String
    Public msg4_i08, msg4_i09, msg4_i10, msg4_i11, msg4_i12, msg4_i12a, msg4_t00, msg4_t01, msg4_t02, msg4_t03 As String
    Public msg4_t04, msg4_t05, msg4_t06, msg4_t07, msg4_t08, msg4_t09, msg4_t10, msg4_t11, msg4_t12, msg4_t13 As String
    Public msg4_t14, msg4_t15 As String
    Public msg5_01, msg5_02, msg5_03, msg5_04, msg5_05, msg5_06, msg5_07, msg5_08, msg5_09, msg5_10 As String
    Public msg5_11, msg5_c01, msg5_c02, msg5_c03, msg5_c04 As String
    Public msg6_01, msg6_02, msg6_03, msg6_04, msg6_05, msg6_06, msg6_07, msg6_08, msg6_09, msg6_10 As String
    Public msg6_11, msg6_12, msg6_13, msg6_14, msg6_15, msg6_16, msg6_c01, msg6_c02, msg6_c03, msg6_c04 As String
    Public msg6_c05, msg6_s01, msg6_s02 As String
    Public msg7_01, msg7_02, msg7_03 As String
    Public msg8_01, msg8_02, msg8_03, msg8_04, msg8_05, msg8_06, msg8_07, msg8_08, msg8_09, msg8_10 As String
    Public msg8_11, msg8_12, msg8_13, msg8_14, msg8_15, msg8_16, msg8_17, msg8_c01, msg8_c02 As String
    Public msg9_01, msg9_02, msg9_03, msg9_04, msg9_05, msg9_06, msg9_07 As String

    ' The program folder: picture\, nk.dat, sub.dat, the solvers and their files.
    Public Function CurDir() As String
        Return Application.StartupPath
    End Function

    ' Takes the undo snapshot of the structure lists, before every change.
    Public Sub Strct()
        undo_M = Snap(Form1.HScrolledListBox_M) : undo_B = Snap(Form1.HScrolledListBox_B)
        undo_F = Snap(Form1.HScrolledListBox_F) : undo_L = Snap(Form1.HScrolledListBox_L)
    End Sub

    ' Puts the rows of the last snapshot back (Form1's Undo).
    Public Sub Strct_undo()
        If undo_M Is Nothing Then Exit Sub
        Back(Form1.HScrolledListBox_M, undo_M) : Back(Form1.HScrolledListBox_B, undo_B)
        Back(Form1.HScrolledListBox_F, undo_F) : Back(Form1.HScrolledListBox_L, undo_L)
    End Sub

    Private Function Snap(lb As ListBox) As Object()
        Dim a(lb.Items.Count - 1) As Object
        lb.Items.CopyTo(a, 0)
        Return a
    End Function

    Private Sub Back(lb As ListBox, a() As Object)
        lb.Items.Clear()
        lb.Items.AddRange(a)
    End Sub

    ' Row i of lb gets the number i + 1 in columns 0-3 and the check code c in column 4 (the row is
    ' only written back when that changes it).
    Private Sub Num(lb As ListBox, i As Integer, c As String)
        Dim s As String = CStr(lb.Items(i)).PadRight(5)
        s = (i + 1).ToString.PadLeft(4) & c & s.Substring(5)
        If s <> CStr(lb.Items(i)) Then lb.Items(i) = s
    End Sub

    ' The number in the field at start (0-based), 0 when it is blank or past the end of the row.
    Private Function Fld(s As String, start As Integer, length As Integer) As Integer
        Return CInt(Val(Mid(s, start + 1, length)))
    End Function

    Public Sub Check_M()
        For i As Integer = 0 To Form1.HScrolledListBox_M.Items.Count - 1
            Num(Form1.HScrolledListBox_M, i, " ")
        Next
    End Sub

    ' B rows: 'M' when km is past the last M row, 'F' when a kf is past the last F row. "c" rows
    ' stay as they are.
    Public Sub Check_B()
        Dim s, c As String, j As Integer
        With Form1.HScrolledListBox_B
            For i As Integer = 0 To .Items.Count - 1
                s = CStr(.Items(i))
                If s.StartsWith("c") Then Continue For
                c = " "
                If Fld(s, 8, 4) > Form1.HScrolledListBox_M.Items.Count Then
                    c = "M"
                Else
                    j = 25
                    Do While Mid(s, j + 1, 5).Trim <> ""
                        If Fld(s, j, 5) > Form1.HScrolledListBox_F.Items.Count Then c = "F"
                        j = j + 5
                    Loop
                End If
                Num(Form1.HScrolledListBox_B, i, c)
            Next
        End With
    End Sub

    ' F rows: 'M' when km is past the last M row, 'R' when kr is past the last L row.
    Public Sub Check_F()
        Dim s, c As String
        With Form1.HScrolledListBox_F
            For i As Integer = 0 To .Items.Count - 1
                s = CStr(.Items(i))
                c = " "
                If Fld(s, 5, 4) > Form1.HScrolledListBox_M.Items.Count Then
                    c = "M"
                ElseIf Fld(s, 9, 5) > Form1.HScrolledListBox_L.Items.Count Then
                    c = "R"
                End If
                Num(Form1.HScrolledListBox_F, i, c)
            Next
        End With
    End Sub

    Public Sub Check_L()
        For i As Integer = 0 To Form1.HScrolledListBox_L.Items.Count - 1
            Num(Form1.HScrolledListBox_L, i, " ")
        Next
    End Sub

    ' Checks the structure before a run: kst = 1 (with a message) while a check code stands or a
    ' row can't be read, else 0. Builds sa0, sumtk (sum of the B thicknesses), kuse and kdsp.
    Public Sub Sa_check()
        Dim s As String
        kst = 0 : sumtk = 0 : kdsp = 0
        For Each s In Form1.HScrolledListBox_B.Items
            If Mid(s, 5, 1) = "M" Then kst = 1 : MessageBox.Show(msg1_c02, "Caution", MessageBoxButtons.OK) : Exit Sub
            If Mid(s, 5, 1) = "F" Then kst = 1 : MessageBox.Show(msg1_c03, "Caution", MessageBoxButtons.OK) : Exit Sub
        Next
        For Each s In Form1.HScrolledListBox_F.Items
            If Mid(s, 5, 1) = "M" Then kst = 1 : MessageBox.Show(msg1_c02, "Caution", MessageBoxButtons.OK) : Exit Sub
            If Mid(s, 5, 1) = "R" Then kst = 1 : MessageBox.Show(msg1_c04, "Caution", MessageBoxButtons.OK) : Exit Sub
        Next
        Try
            For Each s In Form1.HScrolledListBox_B.Items
                If Not s.StartsWith("c") Then sumtk = sumtk + CSng(s.Substring(16, 9))
            Next
        Catch ex As Exception
            kst = 1 : MessageBox.Show(msg1_c13, "Caution", MessageBoxButtons.OK) : Exit Sub
        End Try
        ' A name starting with "-" is a dispersive material (msg1_m01).
        For Each s In Form1.HScrolledListBox_M.Items
            If Mid(s, 9, 8).Trim.StartsWith("-") Then kdsp = 1
        Next
        kuse = Form1.HScrolledListBox_M.Items.Count
        Sa_0()
    End Sub

    ' sa0: the M, L, F and B blocks, each after its header line, as Form1's Transfer reads them
    ' back.
    Public Sub Sa_0()
        Dim b As New StringBuilder
        For Each lb As ListBox In New ListBox() {Form1.HScrolledListBox_Md, Form1.HScrolledListBox_M, Form1.HScrolledListBox_Ld,
          Form1.HScrolledListBox_L, Form1.HScrolledListBox_Fd, Form1.HScrolledListBox_F, Form1.HScrolledListBox_Bd, Form1.HScrolledListBox_B}
            For Each s As String In lb.Items
                If b.Length > 0 Then b.Append(vbCrLf)
                b.Append(s)
            Next
        Next
        sa0 = b.ToString
    End Sub

    ' Fits the help text box to its text; at most hmax high, with a scroll bar beyond.
    Private Sub Fit(tb As TextBox, hmax As Integer)
        Dim h As Integer = (tb.GetLineFromCharIndex(Math.Max(tb.TextLength - 1, 0)) + 1) * tb.Font.Height + 8
        If h > hmax Then
            tb.Height = hmax : tb.ScrollBars = ScrollBars.Vertical
        Else
            tb.Height = h : tb.ScrollBars = ScrollBars.None
        End If
    End Sub

    Public Sub Scl7()
        Fit(Form7.TextBox1, 400)
        Form7.PictureBox1.Top = Form7.TextBox1.Bottom
    End Sub

    Public Sub Scl9()
        Fit(Form9.TextBox1, 200)
        Form9.RichTextBox1.Top = Form9.TextBox1.Bottom
    End Sub

    ''' <summary>
    ''' The file viewer of Form1's and Form4's ListBox2: Form9 dx to the right of owner, with the
    ''' file fn and its text, Draw (Button4) when draw; the picture png, when it is there, in Form10
    ''' beside it. A file of over 655710878 bytes shows its first 2000 lines.
    ''' </summary>
    Public Sub View9(owner As Form, dx As Integer, fn As String, text As String, png As String, draw As Boolean)
        Form9.Hide()
        Form10.Hide()
        Form9.Show()
        Form9.StartPosition = FormStartPosition.Manual
        Form9.Location = owner.Location + New Size(dx, 0)
        Form9.Button2.Visible = True
        Form9.CheckBox1.Visible = True
        Form9.Button3.Visible = False
        Form9.Button4.Visible = draw
        Form9.Button5.Visible = False
        Form9.TextBox1.Text = text
        If File.Exists(png) Then
            Form10.Show()
            Form10.StartPosition = FormStartPosition.Manual
            Form10.Location = Form9.Location + New Size(395, 0)
            Form10.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form10.PictureBox1.Image
            Form10.PictureBox1.Image = Image.FromFile(png)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New FileStream(png, FileMode.Open, FileAccess.Read), img As Image = Image.FromStream(fs)
                Form10.PictureBox1.Height = CInt((Form7.PictureBox1.Width * img.Height) / img.Width)
            End Using
            Form10.Height = Form10.PictureBox1.Height + 50
        Else
            Form10.PictureBox1.Height = 0
            Form10.Hide()
        End If
        Form9.TextBox3.Text = fn
        If File.Exists(fn) Then
            Using sr As New StreamReader(fn)
                If New FileInfo(fn).Length > 655710878 Then
                    MessageBox.Show(msg1_c17, "Caution", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Dim txt As String = ""
                    For i As Integer = 1 To 2000
                        txt = txt & sr.ReadLine & vbCrLf
                    Next
                    Form9.RichTextBox1.Text = txt
                Else
                    Form9.RichTextBox1.Text = sr.ReadToEnd
                End If
            End Using
            Form9.RichTextBox1.Height = 393
        Else
            Form9.RichTextBox1.Text = ""
            Form9.RichTextBox1.Height = 0
        End If
        If Form9.RichTextBox1.Text = "" Then
            Form9.Button2.Visible = False
            Form9.CheckBox1.Visible = False
            Form9.Button3.Visible = False
            Form9.Button4.Visible = False
        End If
        Scl9()
        Form9.Height = Form9.TextBox1.Height + Form9.RichTextBox1.Height + 75
    End Sub

    ' A row of a drawn file list: white, the selected one PeachPuff, black text.
    Public Sub Row_draw(lb As ListBox, e As DrawItemEventArgs)
        e.DrawBackground()
        If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
            e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        Else
            e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        End If
        Using fore As New SolidBrush(Color.Black)
            Using newFont As New Font(e.Font, FontStyle.Regular)
                e.Graphics.DrawString(CStr(lb.Items(e.Index)), newFont, fore, e.Bounds.X, e.Bounds.Y)
            End Using
        End Using
        e.DrawFocusRectangle()
    End Sub

    ' Loads CurDir\nk.dat into Form5 as its Open button does, without marking nk.dat edited.
    Public Sub Nk_read()
        Dim fn As String = CurDir() & "\nk.dat"
        If Not File.Exists(fn) Then Exit Sub
        Dim s1 As String, nline, ifile, n_name, c_start As Integer
        Dim name_list(200), line_list(200) As String
        Dim sr As New StreamReader(New FileStream(fn, FileMode.Open, FileAccess.Read, FileShare.ReadWrite), Encoding.GetEncoding("shift_jis"))
        With Form5
            .ListBox_nk.Items.Clear()
            Do While sr.Peek() > -1
                s1 = sr.ReadLine()
                If s1 = "" Then Exit Do
                .ListBox_nk.Items.Insert(nline, s1)
                nline += 1
            Loop
            sr.Dispose()
            .ListBox1.Items.Clear()
            For ifile = 0 To nline - 1
                s1 = CStr(.ListBox_nk.Items(ifile))
                If Mid(s1, 1, 2) = "**" Then
                    name_list(n_name) = Mid(s1, 3, 8).Trim()
                    n_name += 1
                    c_start = 0
                End If
                line_list(n_name) = CStr(c_start)
                c_start += 1
            Next
            For ifile = 0 To n_name - 1
                .ListBox1.Items.Insert(ifile, name_list(ifile).PadLeft(8) + line_list(ifile + 1).PadLeft(10))
            Next
            n_name = 0
            For ifile = 0 To nline - 1
                If Mid(CStr(.ListBox_nk.Items(ifile)), 1, 2) = "**" Then
                    .ListBox_nk.Items(ifile) = "**" + name_list(n_name).PadLeft(8) + line_list(n_name + 1).PadLeft(10)
                    n_name += 1
                End If
            Next
        End With
    End Sub

    ' Loads CurDir\sub.dat into Form6 as its Open button does, without marking sub.dat edited.
    Public Sub Sub_read()
        Dim fn As String = CurDir() & "\sub.dat"
        If Not File.Exists(fn) Then Exit Sub
        Dim clm1 As String, clm1_s(2000), clm3_s(2000) As String, i, j, k As Integer
        Dim sr As New StreamReader(New FileStream(fn, FileMode.Open, FileAccess.Read, FileShare.ReadWrite), Encoding.GetEncoding("shift_jis"))
        With Form6
            .ListBox_sb.Items.Clear()
            Do While sr.Peek() > -1
                .ListBox_sb.Items.Insert(k, sr.ReadLine())
                k = k + 1
            Loop
            sr.Dispose()
            .ListBox1.Items.Clear()
            For i = 0 To k - 1
                clm1 = CStr(.ListBox_sb.Items(i))
                If Mid(clm1, 1, 5) <> "     " Then
                    clm1_s(j) = Mid(clm1, 1, 5).Trim
                    clm3_s(j) = CStr(i)
                    j = j + 1
                End If
            Next i
            For i = 0 To j - 1
                .ListBox1.Items.Insert(i, clm1_s(i).PadLeft(5) + clm3_s(i).PadLeft(10))
            Next i
            j = 0
            For i = 0 To k - 1
                clm1 = CStr(.ListBox_sb.Items(i))
                If Mid(clm1, 1, 5) <> "     " Then
                    .ListBox_sb.Items(i) = clm1_s(j).PadLeft(5) + Mid(clm1, 6, Len(clm1) - 5)
                    j = j + 1
                End If
            Next i
            .TextBox_sb1.Text = (j + 1).ToString("##0")
        End With
    End Sub

    ' 単位調整: after a solver run, the elapsed time in Form1.TextBox1 is shown in minutes or
    ' hours once it no longer fits as seconds.
    Public Sub Wsems_pth()
        Dim t As Single = Val(Form1.TextBox1.Text)
        If t >= 36000 Then
            Form1.TextBox1.Text = Format(t / 3600, "###0") + " h"
        ElseIf t >= 1000 Then
            Form1.TextBox1.Text = Format(t / 60, "###0") + " m"
        End If
    End Sub

End Module
