' Edits the nk.dat data as named blocks in ListBox_nk: each block is a "**" header line (name
' right-aligned in 8, row count right-aligned in 10) followed by rows of values, each value
' right-aligned in 10 characters. ListBox1 shows one summary line per block with its name and row
' count. Adding, removing, loading and sorting each end by rescanning ListBox_nk to rebuild
' ListBox1, and where rows may have changed they also rewrite each header's count, so the two
' lists stay in step. Save and Open write and read the lines as Shift_JIS text. The shared flag
' knk is set to 1 by each change to the lists and cleared by a save to CurDir\nk.dat or by leaving
' through Return_nk, which offers to write that file and hands the block names to Form1.
Option Explicit On
Imports System.IO
Imports System.Environment
Imports System.Text


Public Class Form5
    ''' <summary>
    ''' Clears only the row input box; both lists are left as they are.
    ''' </summary>
    Private Sub Button_nk1_Click(sender As Object, e As EventArgs) Handles Button_nk1.Click
        TextBox_nk.Text = ""
    End Sub

    ''' <summary>
    ''' Deletes the selected lines, then recounts. After each "**" header c_start restarts at 0, so
    ''' line_list(k) ends up holding the number of rows under the k-th header (counting from 1),
    ''' while name_list(k - 1) holds that header's name. For example, headers A and B with two rows
    ''' and one row give line_list(1) = 2 and line_list(2) = 1. If a header is removed, its rows are
    ''' counted under the block above it.
    ''' </summary>
    Private Sub Rm_nk_Click(sender As Object, e As EventArgs) Handles Rm_nk.Click
        If ListBox_nk.Items.Count = 0 Then Exit Sub
        Cursor.Current = Cursors.WaitCursor
        ' knk = 1 marks unsaved changes, which makes Return_nk ask before leaving.
        knk = 1
        Dim i, n_name, c_start, m As Integer
        Dim s1 As String
        Dim name_list(200), line_list(200) As String
        With ListBox_nk
            ' The selection is taken and cleared first, then the items go from the last one up, so
            ' the indexes still hold (Mono's list does not shift its selection on a removal).
            Dim sel() As Integer = .SelectedIndices.Cast(Of Integer)().ToArray()
            .ClearSelected()
            For i = sel.Length - 1 To 0 Step -1
                .Items.RemoveAt(sel(i))
            Next
        End With

        m = ListBox_nk.Items.Count
        ListBox1.Items.Clear()
        n_name = 0
        c_start = 0
        For i = 0 To m - 1
            s1 = CStr(ListBox_nk.Items(i))
            If Mid(s1, 1, 2) = "**" Then
                name_list(n_name) = Mid(s1, 3, 8).Trim()
                n_name += 1
                c_start = 0
            End If
            ' Rows that come before the first header are counted in line_list(0), which no summary
            ' line reads.
            line_list(n_name) = CStr(c_start)
            c_start += 1
        Next
        For i = 0 To n_name - 1
            ListBox1.Items.Insert(i, name_list(i).PadLeft(8) + line_list(i + 1).PadLeft(10))
        Next

        ' The second pass rewrites each header with its recounted size, so the count stored in
        ' ListBox_nk matches ListBox1; ListBox1_Click, header selection and the sort all read that
        ' stored count.
        n_name = 0
        For i = 0 To ListBox_nk.Items.Count - 1
            s1 = CStr(ListBox_nk.Items(i))
            If Mid(s1, 1, 2) = "**" Then
                s1 = "**" + name_list(n_name).PadLeft(8) + line_list(n_name + 1).PadLeft(10)
                ListBox_nk.Items(i) = s1
                n_name += 1
            End If
        Next
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Appends a new block at the end of ListBox_nk from the name in TextBox_name and the rows
    ''' typed in TextBox_nk. It first refuses an empty name, a first line longer than 8 characters
    ''' after trimming, or a name already shown in ListBox1.
    ''' </summary>
    Private Sub Add_nk_Click(sender As Object, e As EventArgs) Handles Add_nk.Click

        If TextBox_name.Text = "" Then
            MessageBox.Show(msg5_c02, "Caution", MessageBoxButtons.OK)
            Exit Sub
        End If
        If TextBox_name.Lines(0).Trim().Length > 8 Then
            MessageBox.Show(msg5_c04, "Caution", MessageBoxButtons.OK)
            Exit Sub
        End If
        Dim i, n_name, c_start, m As Integer
        Dim s1, mname As String
        If ListBox1.Items.Count > 0 Then
            For i = 0 To ListBox1.Items.Count - 1
                s1 = CStr(ListBox1.Items(i))
                ' The duplicate check compares the whole TextBox_name text, not its trimmed first
                ' line, with each trimmed summary name.
                If TextBox_name.Text = s1.Substring(0, 8).Trim Then
                    MessageBox.Show(msg5_c03, "Caution", MessageBoxButtons.OK)
                    Exit Sub
                End If
            Next

        End If

        Cursor.Current = Cursors.WaitCursor
        knk = 1
        Dim name_list(200), line_list(200) As String

        Dim lineReader1 As New StringReader(TextBox_name.Text)
        mname = lineReader1.ReadLine()
        mname = mname.Trim()
        ' The header goes in front of the rows once they are added, with the number of non-blank
        ' rows.
        Dim addline As String
        Dim sp() As String
        Dim mat As String
        ' hdr is the item count before the new rows are added, which is the index where the header
        ' must go so that it sits directly above them.
        Dim hdr As Integer = ListBox_nk.Items.Count
        m = 0

        Dim lineReader As New StringReader(TextBox_nk.Text)

        Do While lineReader.Peek() > -1
            s1 = lineReader.ReadLine()
            s1 = s1.Trim
            ' Tabs become spaces and the empty tokens left by repeated spaces are dropped. So a
            ' line of 1.0, a tab and 2.0 becomes "       1.0       2.0", and blank lines add no
            ' row and do not raise m.
            s1 = s1.Replace(vbTab, " ")
            addline = ""
            sp = s1.Split(" "c)
            For Each mat In sp
                mat = mat.Trim
                If mat <> "" Then
                    addline += mat.PadLeft(10)
                End If
            Next
            If addline <> "" Then
                ListBox_nk.Items.Insert(ListBox_nk.Items.Count, addline)
                m += 1
            End If
        Loop
        ' With the name AB and two rows, the header is "**" followed by AB right-aligned in 8 and
        ' 2 right-aligned in 10. The ####0 format still prints 0 for a block with no rows.
        ListBox_nk.Items.Insert(hdr, "**" + mname.PadLeft(8) + m.ToString("####0").PadLeft(10))

        TextBox_nk.Text = ""

        ' The new header already carries the right count, so only the summary list is rebuilt here
        ' and no header-rewrite pass is needed.
        m = ListBox_nk.Items.Count
        ListBox1.Items.Clear()
        n_name = 0
        c_start = 0
        For i = 0 To m - 1
            s1 = CStr(ListBox_nk.Items(i))
            If Mid(s1, 1, 2) = "**" Then
                name_list(n_name) = Mid(s1, 3, 8).Trim()
                n_name += 1
                c_start = 0
            End If
            line_list(n_name) = CStr(c_start)
            c_start += 1
        Next
        For i = 0 To n_name - 1
            ListBox1.Items.Insert(i, name_list(i).PadLeft(8) + line_list(i + 1).PadLeft(10))
        Next
        Cursor.Current = Cursors.Default

    End Sub
    Private Sub Save_Click(sender As Object, e As EventArgs) Handles Save.Click

        ' On Error Resume Next lets a failure while creating or writing the file fall through to
        ' the Err.Number check after Close; that check shows the message and leaves knk unchanged.
        On Error Resume Next
        Dim DialogResult As DialogResult
        With SaveFileDialog1
            'ファイルの場所
            If Form1.RadioButton_E.Checked = True Then .Title = "File selection" Else .Title = "ファイルの選択"
            'ファイルが存在しない時に警告メッセージ表示させる
            .CheckFileExists = False
            'ダイアログボックスを閉じる前に、「Windows現在のフォルダー」?を復元する
            .RestoreDirectory = True
            'ファイルの種類
            .Filter = "File pattern (nk*.dat)|nk*.dat"
            .FileName = "nk.dat"
        End With
        'ダイアログを表示する
        DialogResult = SaveFileDialog1.ShowDialog()

        If DialogResult = DialogResult.OK Then
            'ファイル名を取得する
            Dim fpathname As String = SaveFileDialog1.FileName()
            Dim fname As String = Path.GetFileName(fpathname)
            Dim s1 As String

            Err.Clear()
            ' Shift_JIS matches the encoding that Open reads and Return_nk writes.
            Dim sw As New StreamWriter(fpathname, False, Encoding.GetEncoding("shift_jis"))

            Dim i As Integer
            For i = 0 To ListBox_nk.Items.Count - 1
                s1 = CStr(ListBox_nk.Items(i))
                sw.WriteLine(s1)
            Next i
            sw.Close()
            If Err.Number <> 0 Then
                MessageBox.Show(Err.Description, "Caution", MessageBoxButtons.OK)
                Exit Sub
            End If
            ' Only a save to exactly the string CurDir + "\nk.dat" clears knk, because that is the
            ' file Return_nk writes; after a save anywhere else the prompt on leaving still
            ' appears.
            If fpathname = CurDir + "\nk.dat" Then knk = 0

        End If

    End Sub
    ''' <summary>
    ''' Replaces ListBox_nk with the chosen file's lines, then rebuilds ListBox1 and rewrites every
    ''' header's count from the rows actually present, so a file whose stored counts disagree with
    ''' its rows is corrected on load.
    ''' </summary>
    Private Sub Open_Click(sender As Object, e As EventArgs) Handles Open.Click
        Dim ifile As Integer
        Dim nline As Integer
        Dim s1 As String
        Dim n_name, c_start As Integer

        With OpenFileDialog1
            .InitialDirectory = CurDir
            If Form1.RadioButton_E.Checked = True Then .Title = "File selection" Else .Title = "ファイルの選択"
            .CheckFileExists = True
            .RestoreDirectory = True
            .Filter = "File pattern (nk*.dat)|nk*.dat"
            .FileName = "nk.dat"
        End With
        Dim name_list(200), line_list(200) As String

        Dim DialogResult As DialogResult = OpenFileDialog1.ShowDialog()
        If (DialogResult = DialogResult.OK) Then
            Cursor.Current = Cursors.WaitCursor
            Dim fpathname As String = OpenFileDialog1.FileName()
            Dim fs As New FileStream(fpathname, _
                     FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Dim Enc As Encoding = Encoding.GetEncoding("shift_jis")
            Dim sr As New StreamReader(fs, Enc)
            ListBox_nk.Items.Clear()

            ifile = 0
            Do While sr.Peek() > -1
                s1 = sr.ReadLine()
                ' Reading stops at the first empty line, so nothing after a blank line is loaded;
                ' nline starts at its default of 0.
                If s1 = "" Then Exit Do
                ListBox_nk.Items.Insert(nline, s1)
                nline += 1
            Loop

            sr.Dispose()

            ListBox1.Items.Clear()
            n_name = 0
            c_start = 0
            For ifile = 0 To nline - 1
                s1 = CStr(ListBox_nk.Items(ifile))
                If Mid(s1, 1, 2) = "**" Then
                    name_list(n_name) = Mid(s1, 3, 8).Trim()
                    n_name += 1
                    c_start = 0
                End If
                line_list(n_name) = CStr(c_start)
                c_start += 1
            Next
            For ifile = 0 To n_name - 1
                ListBox1.Items.Insert(ifile, name_list(ifile).PadLeft(8) + line_list(ifile + 1).PadLeft(10))
            Next

            n_name = 0
            For ifile = 0 To nline - 1
                s1 = CStr(ListBox_nk.Items(ifile))
                If Mid(s1, 1, 2) = "**" Then
                    s1 = "**" + name_list(n_name).PadLeft(8) + line_list(n_name + 1).PadLeft(10)
                    ListBox_nk.Items(ifile) = s1
                    n_name += 1
                End If
            Next
            ' The loaded data, which may now have corrected counts, has not been written to
            ' CurDir\nk.dat, so it is marked as changed.
            knk = 1
            Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Returns to Form1. With unsaved changes it asks first. No leaves at once, without writing and
    ''' without the name check below. Yes writes ListBox_nk to CurDir\nk.dat and copies the block
    ''' names into Form1.ListBox_M2.
    ''' </summary>
    Private Sub Return_nk_Click(sender As Object, e As EventArgs) Handles Return_nk.Click

        Dim i, c_start, n_name As Integer
        Dim s1 As String
        Dim name_list(200), line_list(200) As String

        If knk = 1 Then
            If MessageBox.Show(msg5_c01, "Caution", _
                   MessageBoxButtons.YesNo) = DialogResult.No Then
                Me.Hide()
                Form1.Show()
                Exit Sub
            Else
                Dim fname = CurDir + "\nk.dat"
                Dim filename As String = Path.GetFileName(fname)
                Dim sw As New StreamWriter(fname, False, Encoding.GetEncoding("shift_jis"))
                For i = 0 To ListBox_nk.Items.Count - 1
                    s1 = CStr(ListBox_nk.Items(i))
                    sw.WriteLine(s1)
                Next i
                sw.Close()

                Form1.ListBox_M2.Items.Clear()
                Dim m As Integer = ListBox_nk.Items.Count
                n_name = 0
                c_start = 0
                For i = 0 To m - 1
                    s1 = CStr(ListBox_nk.Items(i))
                    If Mid(s1, 1, 2) = "**" Then
                        name_list(n_name) = Mid(s1, 3, 8).Trim()
                        n_name += 1
                        c_start = 0
                    End If
                    line_list(n_name) = CStr(c_start)
                    c_start += 1
                Next
                For i = 0 To n_name - 1
                    Form1.ListBox_M2.Items.Insert(i, name_list(i))
                Next

            End If
        End If
        ' After the switch, every line of Form1.HScrolledListBox_M whose 5th character is not "#"
        ' and whose characters 9 to 16 hold a name must match an entry of ListBox_M1 or
        ' ListBox_M2. Any miss sets f_nknot, and msg1_c09 is shown once. Substring here needs each
        ' line to be at least 16 characters long.
        Me.Hide()
        Form1.Show()
        If Form1.ListBox_M2.Items.Count > 0 Then Form1.ListBox_M2.SelectedIndex = 0
        Dim ibuf, f_nknot As Integer
        f_nknot = 0
        For i = 0 To Form1.HScrolledListBox_M.Items.Count - 1
            s1 = CStr(Form1.HScrolledListBox_M.Items(i))
            If s1.Substring(4, 1) <> "#" And s1.Substring(8, 8).Trim <> "" Then
                For ibuf = 0 To Form1.ListBox_M1.Items.Count - 1
                    ' A match jumps to mat1, skipping the ListBox_M2 search and the f_nknot flag
                    ' for that line.
                    If Form1.ListBox_M1.Items(ibuf).Trim = s1.Substring(8, 8).Trim Then GoTo mat1
                Next
            End If
            If s1.Substring(4, 1) <> "#" And s1.Substring(8, 8).Trim <> "" Then
                For ibuf = 0 To Form1.ListBox_M2.Items.Count - 1
                    If Form1.ListBox_M2.Items(ibuf).Trim = s1.Substring(8, 8).Trim Then GoTo mat1
                Next
                f_nknot = 1
            End If
mat1:
        Next
        If f_nknot = 1 Then MessageBox.Show(msg1_c09, "Caution at nk.dat setting", MessageBoxButtons.OK)
        knk = 0
    End Sub

    Private Sub Form5_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The window caption is built from the shared Fcap value.
        Text = "Wsems / \" + Fcap + " / nk.dat setting"
        ToolTip1.AutoPopDelay = 3000 ' 3秒間は表示
    End Sub
    Private Sub Panel17_Paint(sender As Object, e As PaintEventArgs) Handles Panel17.Paint

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Selects the clicked block's header in ListBox_nk. For every summary line above the clicked
    ''' one it adds that block's row count plus one for its header. With blocks A 2, B 1 and C 3,
    ''' clicking C gives (2 + 1) + (1 + 1) = 5, which is the index of C's header. With no selection
    ''' ipick is -2, isum stays 0 and the first line is chosen.
    ''' </summary>
    Private Sub ListBox1_Click(sender As Object, e As EventArgs) Handles ListBox1.Click
        Dim s1 As String
        Dim ipick As Integer = ListBox1.SelectedIndex - 1
        Dim i As Integer
        Dim isum As Integer = 0
        If ipick > -1 Then
            isum = 0
            For i = 0 To ipick
                s1 = CStr(ListBox1.Items(i))
                ' The count is read from the 11th character onward of the 18-character summary
                ' line.
                isum += CInt(Mid(s1, 11, 10).Trim()) + 1
            Next

        End If
        ListBox_nk.ClearSelected()
        If isum < ListBox_nk.Items.Count Then ListBox_nk.SelectedIndex = isum
    End Sub
    ''' <summary>
    ''' Empties both lists and marks the data as changed, so Return_nk offers to write an nk.dat
    ''' with no lines.
    ''' </summary>
    Private Sub Button_nk2_Click(sender As Object, e As EventArgs) Handles Button_nk2.Click
        knk = 1
        ListBox_nk.Items.Clear()
        ListBox1.Items.Clear()
    End Sub

    ''' <summary>
    ''' When a header is chosen, the loop steps SelectedIndex from the header up to the header index
    ''' plus its count, which is the block's last row; a header at index 3 with count 2 steps
    ''' through 3, 4 and 5. The count comes from characters 11 to 20 of the header, and each change
    ''' of SelectedIndex can raise this handler again.
    ''' </summary>
    Private Sub ListBox_nk_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox_nk.SelectedIndexChanged
        Dim name_list(200), line_list(200) As String
        Dim s1 As String
        Dim i, jpick, jmin As Integer
        jpick = ListBox_nk.SelectedIndex
        If jpick >= 0 Then
            s1 = CStr(ListBox_nk.Items(ListBox_nk.SelectedIndex))
            If Mid(s1, 1, 2) = "**" Then
                jmin = CInt(jpick + CDbl(Mid(s1, 11, 10)))
                For i = jpick To jmin
                    ListBox_nk.SelectedIndex = i
                Next
            End If

        End If

    End Sub

    ''' <summary>
    ''' DragStartIdx is the item under the pointer, or -1 when the pointer is off every item.
    ''' Clearing the selection here makes each press start a fresh selection for MouseMove to
    ''' extend.
    ''' </summary>
    Private Sub ListBox_nk_MouseDown(sender As Object, e As MouseEventArgs) Handles ListBox_nk.MouseDown
        DragStartIdx = sender.IndexFromPoint(New Point(e.X, e.Y))
        ListBox_nk.SelectedItems.Clear()
    End Sub

    ''' <summary>
    ''' Releasing on the same item the press started on selects that item. Resetting DragStartIdx to
    ''' -1 stops MouseMove from extending the selection until the next press.
    ''' </summary>
    Private Sub ListBox_nk_MouseUp(sender As Object, e As MouseEventArgs) Handles ListBox_nk.MouseUp
        Dim nowIdx As Integer = sender.IndexFromPoint(New Point(e.X, e.Y))
        If (DragStartIdx = nowIdx) Then
            ListBox_nk.SetSelected(DragStartIdx, True)
        End If
        DragStartIdx = -1
    End Sub

    ''' <summary>
    ''' While the left button is held, moving onto another item selects it and its neighbour on the
    ''' side of the start, then makes it the new start. The selection therefore grows one item at a
    ''' time in either direction, and positions off every item (index -1) are ignored.
    ''' </summary>
    Private Sub ListBox_sb_MouseMove(sender As Object, e As MouseEventArgs) Handles ListBox_nk.MouseMove
        If (((e.Button = MouseButtons.Left) And (DragStartIdx >= 0))) Then
            Dim nowIdx As Integer = sender.IndexFromPoint(New Point(e.X, e.Y))
            If (((DragStartIdx >= 0) And ((nowIdx >= 0) And (DragStartIdx < nowIdx)))) Then
                ListBox_nk.SetSelected(nowIdx - 1, True)
                ListBox_nk.SetSelected(nowIdx, True)
                DragStartIdx = nowIdx
            End If
            If (((DragStartIdx >= 0) And ((nowIdx >= 0) And (DragStartIdx > nowIdx)))) Then
                ListBox_nk.SetSelected(nowIdx + 1, True)
                ListBox_nk.SetSelected(nowIdx, True)
                DragStartIdx = nowIdx
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closing goes through Return_nk, so closing the window brings the same save prompt and the
    ''' same hand-off to Form1.
    ''' </summary>
    Private Sub Form5_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Return_nk.PerformClick()
    End Sub

    Private Sub Form5_Click(sender As Object, e As EventArgs) Handles MyBase.Click

    End Sub

    ''' <summary>
    ''' Brings Form1 to the front without hiding this form.
    ''' </summary>
    Private Sub Form5_DoubleClick(sender As Object, e As EventArgs) Handles MyBase.DoubleClick
        Form1.Show()
        Form1.BringToFront()
    End Sub

    ''' <summary>
    ''' Owner-drawn item: a white background for unselected items and PeachPuff for selected ones,
    ''' with black text in a regular-style copy of the item font. e.Index is -1 when there is no
    ''' item to draw.
    ''' </summary>
    Private Sub ListBox_nk_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ListBox_nk.DrawItem
        If ListBox_nk.Items.Count < 0 Or e.Index < 0 Then Exit Sub
        e.DrawBackground()

        If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
            e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        Else
            e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        End If
        Using b As SolidBrush = New SolidBrush(Color.Black)
            Using f As Font = New Font(e.Font, FontStyle.Regular)
                e.Graphics.DrawString(CStr(ListBox_nk.Items(e.Index)), f, b, e.Bounds.X, e.Bounds.Y)
            End Using
        End Using


        e.DrawFocusRectangle()
    End Sub

    ''' <summary>
    ''' Same drawing as ListBox_nk_DrawItem, applied to the summary list.
    ''' </summary>
    Private Sub ListBox1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ListBox1.DrawItem
        If ListBox1.Items.Count < 0 Or e.Index < 0 Then Exit Sub
        e.DrawBackground()

        If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
            e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        Else
            e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        End If
        Using b As SolidBrush = New SolidBrush(Color.Black)
            Using f As Font = New Font(e.Font, FontStyle.Regular)
                e.Graphics.DrawString(CStr(ListBox1.Items(e.Index)), f, b, e.Bounds.X, e.Bounds.Y)
            End Using
        End Using


        e.DrawFocusRectangle()
    End Sub

    ''' <summary>
    ''' Reorders whole blocks by name. Each summary name, padded to 8, gets a dot and its original
    ''' position in four digits. ListBox1d sorts these strings, and reading characters 10 to 13 back
    ''' gives ijp, the original index of each block in sorted order. Equal names keep their original
    ''' order because the zero-padded positions sort correctly as text.
    ''' </summary>
    Private Sub Button_sort_Click(sender As Object, e As EventArgs) Handles Button_sort.Click

        Dim ijp(10000) As Integer
        Dim js, jss, jsr, ijg, isum As Integer
        Dim s1, s2 As String
        If ListBox1.Items.Count = 0 Then Exit Sub
        knk = 1
        ListBox1d.Items.Clear()
        ListBox_nkd.SelectedItems.Clear()
        For js = 0 To ListBox1.Items.Count - 1
            s1 = CStr(ListBox1.Items(js))
            s2 = s1.Substring(0, 8).Trim().PadRight(8) + "." + js.ToString("0000")
            ListBox1d.Items.Add(s2)
        Next
        ListBox1d.Sorted = True

        For js = 0 To ListBox1d.Items.Count - 1
            s1 = CStr(ListBox1d.Items(js))
            s2 = Mid(s1, 10, 4).Trim()
            ijp(js) = Integer.Parse(s2)
        Next

        ListBox1d.Sorted = False
        ListBox1d.Items.Clear()
        For js = 0 To ListBox1.Items.Count - 1
            ijg = ijp(js)
            s1 = CStr(ListBox1.Items(ijg))
            ListBox1d.Items.Add(s1)
        Next


        ListBox_nkd.Items.Clear()
        For js = 0 To ListBox1.Items.Count - 1
            '連番の処理
            ijg = ijp(js)
            ' For block ijg, the loop walks the summaries up to and including it: isum is a header
            ' index and jsr = isum + count is the block's last row. With A 2 and B 1, block B
            ' gives isum 3 and jsr 4. The count is read from characters 9 to 18.
            jsr = -1
            For jss = 0 To ijg
                s1 = CStr(ListBox1.Items(jss))
                isum = jsr + 1
                jsr = isum + CInt(Mid(s1, 9, 10).Trim())
            Next
            For jss = isum To jsr
                ListBox_nkd.Items.Add(ListBox_nk.Items(jss))
            Next

        Next

        ' The sorted summaries and rows replace both lists; header counts stay valid because whole
        ' blocks move together.
        ListBox1.Items.Clear()
        For js = 0 To ListBox1d.Items.Count - 1
            ListBox1.Items.Add(ListBox1d.Items(js))
        Next

        ListBox_nk.Items.Clear()
        For js = 0 To ListBox_nkd.Items.Count - 1
            ListBox_nk.Items.Add(ListBox_nkd.Items(js))
        Next

    End Sub

    ''' <summary>
    ''' Copies the selected lines to the clipboard, each followed by CRLF. The clipboard is cleared
    ''' even when nothing is selected; str is then still Nothing, which VB treats as equal to "", so
    ''' nothing is set.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim str As String = Nothing
        For Each obj As Object In ListBox_nk.SelectedItems
            str &= obj & vbCrLf
        Next
        Clipboard.Clear()
        If str <> "" Then Clipboard.SetText(str)

    End Sub

    Private Sub TextBox_nk_TextChanged(sender As Object, e As EventArgs) Handles TextBox_nk.TextChanged

    End Sub
End Class
