' Manages the sub.dat block list: a form for adding, removing, sorting, loading and saving
' numbered blocks of fixed-width text rows, and for previewing one block through external
' programs. ListBox_sb holds the rows. A row whose first five characters are not blank is a block
' header with its number in characters 2 to 5, and the rows that follow belong to it. ListBox1 is
' an index rebuilt after each change, holding each header's label and its row position, and most
' handlers read block ranges from it. The flag ksb is set to 1 by each edit and cleared when
' sub.dat is written, and Button_sb prompts on it. Form1 receives the block numbers and is checked
' against them.
Imports System.IO
Imports System.Text
Imports System.Threading.Thread
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.Strings
Partial Public Class Form6
    ''' <summary>
    ''' Clears only the paste area; rows already added to the list stay.
    ''' </summary>
    Private Sub Button_sb1_Click(sender As Object, e As EventArgs) Handles Button_sb1.Click
        TextBox_sb.Text = ""
    End Sub

    ''' <summary>
    ''' Removes the selected rows, then recomputes the next free block number and rebuilds the
    ''' ListBox1 index from what is left.
    ''' </summary>
    Private Sub Rm_sb_Click(sender As Object, e As EventArgs) Handles Rm_sb.Click
        ksb = 1
        Cursor.Current = Cursors.WaitCursor

        Dim clm1 As String
        Dim clm6(2000) As String
        Dim clm7(2000) As String
        Dim i, n, k As Integer

        ' The selection is taken and cleared first, then the rows go from the last one up, so the
        ' indexes still hold (Mono's list does not shift its selection on a removal). If a header
        ' is removed but its following rows stay, the rebuild counts those rows with the block
        ' above.
        With ListBox_sb
            Dim sel() As Integer = .SelectedIndices.Cast(Of Integer)().ToArray()
            .ClearSelected()
            For i = sel.Length - 1 To 0 Step -1
                .Items.RemoveAt(sel(i))
            Next
        End With

        ' The next free number is the highest header number plus one. For example, headers 3 and 7
        ' give 8; an empty list gives 1. Characters 2 to 5 of a header that do not convert throw.
        n = 0
        For i = 0 To ListBox_sb.Items.Count - 1
            clm1 = CStr(ListBox_sb.Items(i))
            If Mid(clm1, 1, 5) <> "     " Then
                If CInt(Mid(clm1, 2, 4)) > n Then n = CInt(Mid(clm1, 2, 4))
            End If
        Next i
        TextBox_sb1.Text = (n + 1).ToString("##0")

        ' Each index entry is the trimmed header label padded to 5 and the header's row position
        ' padded to 10. For example, "P 007" at row 3 becomes "P 007" followed by nine spaces and
        ' "3". The arrays hold at most 2001 headers.
        k = ListBox_sb.Items.Count
        ListBox1.Items.Clear()
        n = 0
        For i = 0 To k - 1
            clm1 = CStr(ListBox_sb.Items(i))
            If Mid(clm1, 1, 5) <> "     " Then
                clm6(n) = Mid(clm1, 1, 5).Trim
                clm7(n) = CStr(i)
                n = n + 1
            End If
        Next i

        For i = 0 To n - 1
            ListBox1.Items.Insert(i, clm6(i).PadLeft(5) + clm7(i).PadLeft(10))
        Next i
        ' Rewrites each header's first five characters as its trimmed label right-aligned, so "  7
        ' " becomes "    7". The index built above is already in this form.
        n = 0
        For i = 0 To k - 1
            clm1 = CStr(ListBox_sb.Items(i))
            If Mid(clm1, 1, 5) <> "     " Then
                clm1 = clm6(n).PadLeft(5) + Mid(clm1, 6, Len(clm1) - 5)
                ListBox_sb.Items(i) = clm1
                n = n + 1
            End If
        Next i

        ListBox_sb.SelectedItems.Clear()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Adds one block at the number in TextBox_sb1. With RadioButton_sb1, the pasted lines are
    ''' stored directly. Otherwise they are turned into afm.dat, run through afm.exe, and the rows
    ''' read back from afm.out are appended. Both paths end by renumbering and rebuilding the index.
    ''' </summary>
    Private Sub Add_sb_Click(sender As Object, e As EventArgs) Handles Add_sb.Click
        If TextBox_sb1.Text = "" Then
            MessageBox.Show(msg6_c04, "Caution", MessageBoxButtons.OK)
            Exit Sub
        End If

        Dim STR5, STR5_s, clm1 As String
        Dim i, n, j, k As Integer

        ' Refuses a number already used by any block in the index. Characters 2 to 5 of each entry
        ' are compared numerically, so "7" matches "P 007" as well as "    7".
        If TextBox_sb1.Text <> "" And ListBox1.Items.Count > 0 Then
            For i = 0 To ListBox1.Items.Count - 1
                clm1 = CStr(ListBox1.Items(i))
                If CDbl(TextBox_sb1.Text.Trim) = Integer.Parse(clm1.Substring(1, 4).Trim) Then
                    MessageBox.Show(msg6_c05, "Caution", MessageBoxButtons.OK)
                    Exit Sub
                End If
            Next i
        End If

        ' Marks the list as changed before any rows are added, so even an aborted add counts as an
        ' edit.
        ksb = 1

        ' These arrays hold header labels and row positions for the rebuild at the end and take at
        ' most 2001 headers.
        Dim clm1_s(2000) As String
        Dim clm3_s(2000) As String
        k = 0

        If RadioButton_sb1.Checked = True Then
            ' Only the first line of TextBox_sb1 is read as the block number.
            i = CInt(New StringReader(TextBox_sb1.Text).ReadLine().Trim()) + 0

            ' The header label is "P" plus the number padded to four places. For example, 7
            ' becomes "P 007" and 1234 becomes "P1234".
            STR5 = "P" + i.ToString("#000").PadLeft(4)
            Dim sr1 As StringReader = New StringReader(TextBox_sb.Text)
            Do While sr1.Peek > -1
                clm1 = sr1.ReadLine.Trim
                ' Only one pass collapses double spaces. Split pieces can still be empty; j counts
                ' only the others.
                clm1 = clm1.Replace(vbTab, " ")
                clm1 = clm1.Replace("  ", " ")
                STR5_s = ""

                Dim searchList1 As String() = clm1.Split(" "c)
                j = 0
                For Each STR3 As String In searchList1
                    STR3 = STR3.Trim
                    If STR3 <> "" Then
                        j = j + 1
                        STR5_s = STR5_s + STR3.PadLeft(10)
                    End If
                Next STR3
                ' k tracks the widest line at 50 pixels per token and later sets the horizontal
                ' scroll extent. Eight tokens give 400.
                If j * 10 * 5 > k Then k = j * 10 * 5
                ' Each pasted line must hold exactly eight values. The first line that does not
                ' stops the add, and rows from lines before it have already been inserted.
                If j <> 8 Then
                    MessageBox.Show(msg6_c02, "Caution", MessageBoxButtons.OK)
                    Exit Sub
                End If

                STR5 = STR5 + STR5_s
                ListBox_sb.Items.Insert(ListBox_sb.Items.Count, STR5)
                ' Only the first line carries the label. Every later line starts with five spaces,
                ' which marks it as a continuation row.
                STR5 = "     "
            Loop
        Else
            ' The afm path builds an input file from three text boxes. TextBox_sb2 gives extra
            ' header values, TextBox_sb3 gives a leading value plus optional numbers, and
            ' TextBox_sb gives the data rows.
            Dim clm5, clm6, STR1, STR2, STR2_s, STR3, STR4, STR6 As String

            i = CInt(New StringReader(TextBox_sb1.Text).ReadLine().Trim()) + 0

            STR5 = i.ToString("####0").PadLeft(5)

            STR1 = TextBox_sb2.Text

            STR2 = TextBox_sb3.Text
            Dim searchList0 As String() = STR2.Split(" "c)
            STR2 = ""
            STR2_s = ""
            Dim bNum As Integer = 0
            ' The first token of TextBox_sb3 is kept as STR2 as it stands. Every later non-empty
            ' token is parsed as a Single, formatted "##0.0#" and padded to 10, so "2 0.5 30 45"
            ' gives STR2 "2" and three 10-wide fields.
            For Each clm5 In searchList0
                bNum += 1
                clm5 = clm5.Trim()
                If bNum = 1 Then
                    STR2 = clm5
                ElseIf clm5 <> "" Then
                    STR2_s = STR2_s + Single.Parse(clm5).ToString("##0.0#").PadLeft(10)
                End If
            Next clm5
            If j * 10 * 5 > k Then k = j * 10 * 5

            ' Each token of TextBox_sb2 is padded to a 10-wide field. Runs of spaces just produce
            ' empty pieces, which are dropped.
            Dim searchList1 As String() = STR1.Split(" "c)
            STR1 = ""
            For Each clm1 In searchList1
                clm1 = clm1.Trim()
                If clm1 <> "" Then
                    STR1 = STR1 + clm1.PadLeft(10)
                End If
            Next clm1

            STR5_s = ""
            Dim sr1 As StringReader = New StringReader(TextBox_sb.Text)
            n = 0
            ' Each pasted line becomes a row of 10-wide fields. After the loop, n is the line
            ' count and j is the token count of the last line.
            Do While sr1.Peek > -1
                clm1 = sr1.ReadLine.Trim
                clm1 = clm1.Replace(vbTab, " ")
                clm1 = clm1.Replace("  ", " ")
                STR6 = ""

                Dim searchList1_s As String() = clm1.Split(" "c)
                j = 0
                For Each clm1 In searchList1_s
                    clm1 = clm1.Trim
                    If clm1 <> "" Then
                        STR6 = STR6 + clm1.PadLeft(10)
                        j = j + 1
                    End If
                Next clm1
                If n = 0 Then
                    STR5_s = STR6
                Else
                    STR5_s = STR5_s + vbCrLf + STR6
                End If

                n = n + 1
            Loop

            clm5 = "** afm.dat"
            clm6 = "* kf   km   kr kd   kt      ps(deg)   px(um)    py(um)    wx(um)    wy(um)    sx(um)    sy(um)    xp        xq"
            STR3 = "0001    1    0  1"
            STR4 = "     0.0      1.00      1.00      0.00      0.00     0.000      0.00       0.0       0.0"
            clm1 = "* kb  kl  km  kp       tk   kf    *    *    *    *    *    *    *    *    *    *    *    *    *    *    *    *"
            Dim clm2 As String = "   0   0   0   0"
            Dim clm3 As String = "    0    0"
            Dim clm4 As String = "** AFM data"
            Dim clm7 As String = "        nx        ny        dx(um)    dy(um)   amp     theta(deg)  phi(deg)  psi(deg)"
            Dim clm8 As String
            ' A length of exactly 30 means three values followed the first token. These are
            ' appended after "1.000". Any other count falls back to fixed defaults.
            If Len(STR2_s) = 30 Then
                clm8 = "     1.000" + STR2_s
            Else
                clm8 = "     1.000     0.000    0.0000     0.000"
            End If
            ' The data header is the column count and the row count, each padded to 10, then the
            ' TextBox_sb2 fields and clm8. For example, 3 lines of 5 values start with nine spaces
            ' "5" and nine spaces "3".
            STR5_s = j.ToString("###0").Trim.PadLeft(10) + n.ToString("###0").Trim.PadLeft(10) + STR1 + clm8 + vbCrLf + STR5_s
            ' Assembles afm.dat. The block number goes into the kt column after the fixed "0001
            ' 1    0  1" prefix, and STR2 is padded to 9 between the zero fields of the kb row.
            Dim sSrc = clm5 + vbCrLf + clm6 + vbCrLf + STR3 + STR5.Trim.PadLeft(5) + STR4 + vbCrLf + clm1 + vbCrLf + clm2 + STR2.PadLeft(9) + clm3 + vbCrLf + clm4 + vbCrLf + clm7 + vbCrLf + STR5_s

            ' スクリプトの書き込み
            ' 書き込むファイルが既に存在している場合は、上書きする
            Dim CurDir As String = Directory.GetCurrentDirectory()
            ' The script is written as Shift_JIS to afm.dat in the current directory, and an
            ' existing file is overwritten.
            Dim enc1 As Encoding = Encoding.GetEncoding("shift_jis")
            File.WriteAllText(CurDir + "\afm.dat", sSrc, enc1)

            Dim exeProcess As Long
            ' Shell returns the process ID. A query handle is opened on it and polled for the exit
            ' code, and DoEvents keeps this form responsive while waiting. If Refresh throws
            ' because the process is gone, the wait also ends.
            exeProcess = Microsoft.VisualBasic.Shell("""" + CurDir + "\afm.exe""", AppWinStyle.NormalFocus)

            Const PROCESS_QUERY_INFORMATION = &H400
            Dim ProcHdl, ExitCode As Long
            ProcHdl = OpenProcess(PROCESS_QUERY_INFORMATION, True, exeProcess)

            Dim Proc As Process = Process.GetProcessById(CType(exeProcess, Integer))
            Do
                GetExitCodeProcess(ProcHdl, ExitCode)
                Application.DoEvents()
                ' STILL_ACTIVE (259) is returned while afm.exe is still running.
                If ExitCode <> STILL_ACTIVE Then Exit Do
                Try
                    Proc.Refresh()
                Catch ex As Exception
                    Exit Do
                End Try
            Loop While ExitCode = STILL_ACTIVE
            CloseHandle(ProcHdl)

            Dim path As String
            path = CurDir + "\afm.out"
            Dim enc As Encoding = Encoding.UTF8

            ' afm.out is read as UTF-8. Any failure, such as a missing file, is swallowed, so no
            ' rows are added but renumbering below still runs.
            Try
                Using sr As StreamReader = New StreamReader(path, enc)
                    clm1 = sr.ReadLine()
                    clm1 = sr.ReadLine()
                    ' The first output line is skipped. The second becomes the header by replacing
                    ' its first character with "A" and keeping characters 2 onward, so "    7 ..."
                    ' becomes "A   7 ...".
                    clm1 = "A" + Mid(clm1, 2, Len(clm1) - 1)
                    ListBox_sb.Items.Insert(ListBox_sb.Items.Count, clm1)
                    Do While clm1 IsNot Nothing
                        clm1 = sr.ReadLine()
                        ListBox_sb.Items.Insert(ListBox_sb.Items.Count, clm1)
                    Loop
                End Using
            Catch ex As Exception
            End Try
        End If
        ListBox_sb.HorizontalExtent = k

        Dim clm1_1 As String
        Dim i1, j1, k1, kMAX As Integer

        Cursor.Current = Cursors.WaitCursor

        ' This is the same renumbering as in Rm_sb. It also clears the paste area so the next
        ' block starts empty.
        kMAX = 0
        For i1 = 0 To ListBox_sb.Items.Count - 1
            clm1_1 = CStr(ListBox_sb.Items(i1))
            If Microsoft.VisualBasic.Mid(clm1_1, 1, 5) <> "     " Then
                If CInt(Microsoft.VisualBasic.Mid(clm1_1, 2, 4)) > kMAX Then kMAX = CInt(Microsoft.VisualBasic.Mid(clm1_1, 2, 4))
            End If
        Next i1
        TextBox_sb1.Text = (kMAX + 1).ToString("##0")
        TextBox_sb.Text = ""

        k1 = ListBox_sb.Items.Count

        ListBox1.Items.Clear()
        j1 = 0
        ' Rebuilds the ListBox1 index, label padded to 5 and start row padded to 10, for every
        ' header including the one just added.
        For i1 = 0 To k1 - 1
            clm1_1 = CStr(ListBox_sb.Items(i1))
            If Microsoft.VisualBasic.Mid(clm1_1, 1, 5) <> "     " Then
                clm1_s(j1) = Microsoft.VisualBasic.Mid(clm1_1, 1, 5).Trim
                clm3_s(j1) = CStr(i1)
                j1 = j1 + 1
            End If
        Next i1

        For i1 = 0 To j1 - 1
            ListBox1.Items.Insert(i1, clm1_s(i1).PadLeft(5) + clm3_s(i1).PadLeft(10))
        Next i1
        j1 = 0
        ' Normalises every header label to right-aligned five characters, as in Rm_sb.
        For i1 = 0 To k1 - 1
            clm1_1 = CStr(ListBox_sb.Items(i1))
            If Microsoft.VisualBasic.Mid(clm1_1, 1, 5) <> "     " Then
                clm1_1 = clm1_s(j1).PadLeft(5) + Microsoft.VisualBasic.Mid(clm1_1, 6, Microsoft.VisualBasic.Len(clm1_1) - 5)
                ListBox_sb.Items(i1) = clm1_1
                j1 = j1 + 1
            End If
        Next i1

        ListBox_sb.SelectedItems.Clear()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Records the row under the pointer as the start of a click or drag and clears both
    ''' selections. IndexFromPoint gives -1 below the last row.
    ''' </summary>
    Private Sub ListBox_sb_MouseDown(sender As Object, e As MouseEventArgs) Handles ListBox_sb.MouseDown
        DragStartIdx = sender.IndexFromPoint(New Point(e.X, e.Y))
        ListBox_sb.SelectedItems.Clear()
        ListBox1.SelectedItems.Clear()
    End Sub

    ''' <summary>
    ''' A press and release on the same row selects a whole block. Any exception, such as the -1
    ''' index from a click below the last row, is swallowed. DragStartIdx is reset to -1 on success,
    ''' so MouseMove stops extending.
    ''' </summary>
    Private Sub ListBox_sb_MouseUp(sender As Object, e As MouseEventArgs) Handles ListBox_sb.MouseUp
        Try
            Dim idx As Integer = sender.IndexFromPoint(New Point(e.X, e.Y))
            If DragStartIdx = idx Then
                ListBox_sb.SelectedItems.Clear()
                Dim clm1 As String
                Dim j As Integer
                clm1 = CStr(ListBox_sb.Items(DragStartIdx))
                ' For a header with a letter in column 1, such as a "P" or "A" label, the
                ' selection runs down to the row before the next row with a non-blank first
                ' character. For a header with blank column 1 but text in columns 3 to 5, it runs
                ' to the row before the next row with text in columns 3 to 5.
                If clm1.Substring(0, 1).Trim <> "" Then
                    ListBox_sb.SetSelected(DragStartIdx, True)

                    If DragStartIdx < ListBox_sb.Items.Count - 1 Then
                        For j = DragStartIdx + 1 To ListBox_sb.Items.Count - 1
                            If CStr(ListBox_sb.Items(j)).Substring(0, 1).Trim <> "" Then
                                Exit For
                            End If
                            ListBox_sb.SetSelected(j, True)
                        Next
                    End If

                ElseIf clm1.Substring(2, 3).Trim <> "" Then
                    ListBox_sb.SetSelected(DragStartIdx, True)

                    If DragStartIdx < ListBox_sb.Items.Count - 1 Then
                        For j = DragStartIdx + 1 To ListBox_sb.Items.Count - 1
                            If CStr(ListBox_sb.Items(j)).Substring(2, 3).Trim <> "" Then
                                Exit For
                            End If
                            ListBox_sb.SetSelected(j, True)
                        Next
                    End If

                Else
                    ' A continuation row clicked on its own is selected alone.
                    ListBox_sb.SetSelected(DragStartIdx, True)

                End If
            End If
            DragStartIdx = -1
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' While the left button is held after a press, every row between the start row and the row
    ''' under the pointer is selected in either direction. Rows passed earlier stay selected,
    ''' because nothing here deselects them.
    ''' </summary>
    Private Sub ListBox_sb_MouseMove(sender As Object, e As MouseEventArgs) Handles ListBox_sb.MouseMove
        If e.Button = MouseButtons.Left And 0 <= DragStartIdx Then
            Dim idx As Integer = sender.IndexFromPoint(New Point(e.X, e.Y))
            If DragStartIdx >= 0 And idx >= 0 And DragStartIdx <= idx Then
                Dim i As Integer
                For i = DragStartIdx To idx
                    ListBox_sb.SetSelected(i, True)
                Next
            End If
            If DragStartIdx >= 0 And idx >= 0 And DragStartIdx >= idx Then
                Dim i As Integer
                For i = idx To DragStartIdx
                    ListBox_sb.SetSelected(i, True)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' On display, raises the next-number box to the highest header number plus one. A lower value
    ''' already in TextBox_sb1 is never reduced, and text there that does not convert to an integer
    ''' throws.
    ''' </summary>
    Private Sub Form6_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        If ListBox_sb.Items.Count <> 0 Then
            Dim clm1 As String
            Dim j, kMAX As Integer
            kMAX = 0
            For j = 0 To ListBox_sb.Items.Count - 1
                clm1 = CStr(ListBox_sb.Items(j))
                If Microsoft.VisualBasic.Mid(clm1, 1, 5) <> "     " Then
                    If CInt(Microsoft.VisualBasic.Mid(clm1, 2, 4)) > kMAX Then kMAX = CInt(Microsoft.VisualBasic.Mid(clm1, 2, 4))
                End If
            Next j
            If kMAX + 1 > CInt(TextBox_sb1.Text) Then TextBox_sb1.Text = (kMAX + 1).ToString("##0")
        End If
    End Sub

    ''' <summary>
    ''' The two radio buttons mirror each other. The first shows only Label_sb0 and hides the afm
    ''' inputs TextBox_sb2 and TextBox_sb3, and the second shows them.
    ''' </summary>
    Private Sub RadioButton_sb1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_sb1.CheckedChanged
        If RadioButton_sb1.Checked = True Then
            RadioButton_sb2.Checked = False
            Label_sb0.Visible = True
            Label_sb1.Visible = False
            Label_sb2.Visible = False
            Label_sb3.Visible = False
            Label_sb4.Visible = False
            Label_sb5.Visible = False

            TextBox_sb2.Visible = False
            TextBox_sb3.Visible = False
        Else
            RadioButton_sb2.Checked = True
            Label_sb0.Visible = False
            Label_sb1.Visible = True
            Label_sb2.Visible = True
            Label_sb3.Visible = True
            Label_sb4.Visible = True
            Label_sb5.Visible = True

            TextBox_sb2.Visible = True
            TextBox_sb3.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Setting the other button triggers its own CheckedChanged handler, and the events settle once
    ''' both states agree.
    ''' </summary>
    Private Sub RadioButton_sb2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_sb2.CheckedChanged
        If RadioButton_sb2.Checked = True Then
            RadioButton_sb1.Checked = False
        Else
            RadioButton_sb1.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Empties both lists and restarts numbering at 1, counting as an edit.
    ''' </summary>
    Private Sub Button_sb2_Click(sender As Object, e As EventArgs) Handles Button_sb2.Click
        ksb = 1
        ListBox_sb.Items.Clear()
        ListBox1.Items.Clear()
        TextBox_sb1.Text = "1"
    End Sub

    ''' <summary>
    ''' Writes every row, unchanged and in list order, as Shift_JIS to the chosen file. The dialog
    ''' title follows Form1's language choice.
    ''' </summary>
    Private Sub Save_Click(sender As Object, e As EventArgs) Handles Save.Click
        With SaveFileDialog1
            If Form1.RadioButton_E.Checked = True Then
                .Title = "File selection"
            Else
                .Title = "ファイルの選択"
            End If
            .CheckFileExists = False
            .RestoreDirectory = True
            .Filter = "File pattern (sub*.dat)|sub*.dat"
            .FileName = "sub.dat"
        End With

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Dim fn As String = SaveFileDialog1.FileName
            Dim fnwe = System.IO.Path.GetFileName(fn)

            Dim sw As New System.IO.StreamWriter(fn, False, System.Text.Encoding.GetEncoding("shift_jis"))

            Dim i As Integer
            Dim clm1 As String
            For i = 0 To ListBox_sb.Items.Count - 1
                clm1 = CStr(ListBox_sb.Items(i))
                sw.WriteLine(clm1)
            Next

            sw.Close()
            ' The changed flag is cleared only when the chosen path is exactly CurDir plus
            ' "\sub.dat". Saving elsewhere leaves Button_sb's prompt active.
            If fn = CurDir + "\sub.dat" Then ksb = 0
        End If
    End Sub

    ''' <summary>
    ''' Replaces the list with the chosen file's lines and rebuilds the index and header labels as
    ''' the other handlers do.
    ''' </summary>
    Private Sub Open_Click(sender As Object, e As EventArgs) Handles Open.Click
        With OpenFileDialog1
            .InitialDirectory = CurDir
            If Form1.RadioButton_E.Checked = True Then
                .Title = "File selection"
            Else
                .Title = "ファイルの選択"
            End If
            .CheckFileExists = True
            .RestoreDirectory = True
            .Filter = "File pattern (sub*.dat)|sub*.dat"
            .FileName = "sub.dat"
        End With

        Dim clm1 As String
        Dim clm1_s(2000) As String
        Dim clm3_s(2000) As String
        Dim i, j, k As Integer

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Cursor.Current = Cursors.WaitCursor

            Dim sRead As String = OpenFileDialog1.FileName
            ' ReadWrite sharing lets the file be opened while another process still holds it for
            ' writing.
            Dim fsRead As New System.IO.FileStream(sRead, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.ReadWrite)
            Dim encording As Encoding = Encoding.GetEncoding("shift_jis")
            Dim srRead As New System.IO.StreamReader(fsRead, encording)
            ListBox_sb.Items.Clear()

            k = 0
            Do While srRead.Peek() > -1
                clm1 = srRead.ReadLine()
                ListBox_sb.Items.Insert(k, clm1)
                k = k + 1
            Loop
            srRead.Dispose()

            ListBox1.Items.Clear()
            j = 0
            For i = 0 To k - 1
                clm1 = CStr(ListBox_sb.Items(i))
                If Microsoft.VisualBasic.Mid(clm1, 1, 5) <> "     " Then
                    clm1_s(j) = Microsoft.VisualBasic.Mid(clm1, 1, 5).Trim
                    clm3_s(j) = CStr(i)
                    j = j + 1
                End If
            Next i

            For i = 0 To j - 1
                ListBox1.Items.Insert(i, clm1_s(i).PadLeft(5) + clm3_s(i).PadLeft(10))
            Next i
            j = 0
            For i = 0 To k - 1
                clm1 = CStr(ListBox_sb.Items(i))
                If Microsoft.VisualBasic.Mid(clm1, 1, 5) <> "     " Then
                    clm1 = clm1_s(j).PadLeft(5) + Microsoft.VisualBasic.Mid(clm1, 6, Microsoft.VisualBasic.Len(clm1) - 5)
                    ListBox_sb.Items(i) = clm1
                    j = j + 1
                End If
            Next i
            ' Here the next number is the block count plus one, not the highest number plus one.
            ' Blocks 3 and 7 give 3.
            TextBox_sb1.Text = (j + 1).ToString("##0")

            ksb = 1
            Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Leaves the form for Form1. If changes are pending and the user agrees, sub.dat is rewritten
    ''' and Form1's block lists are refreshed. Form1's rows are then checked against those lists
    ''' either way.
    ''' </summary>
    Private Sub Button_sb_Click(sender As Object, e As EventArgs) Handles Button_sb.Click
        Dim clm1_s(2000) As String
        Dim clm3_s(2000) As String
        Dim clm4_s(2000) As String
        Dim clm1 As String
        If ksb = 1 Then
            ' Answering No leaves the form without writing and keeps ksb at 1. The check against
            ' Form1 below is skipped too.
            If MessageBox.Show(msg6_c01, "Caution", MessageBoxButtons.YesNo) = DialogResult.No Then
                Me.Hide()
                Form1.Show()
                Exit Sub
            End If

            Dim fn As String = CurDir + "\sub.dat"
            Dim fnwe = System.IO.Path.GetFileName(fn)
            Dim sw = New System.IO.StreamWriter(fn, False, System.Text.Encoding.GetEncoding("shift_jis"))

            Dim i, j, k As Integer
            k = ListBox_sb.Items.Count
            For i = 0 To ListBox_sb.Items.Count - 1
                clm1 = CStr(ListBox_sb.Items(i))
                sw.WriteLine(clm1)
            Next
            sw.Close()

            ListBox1.Items.Clear()
            ' ListBox_F2 and ListBox_L2 on Form1 each receive the bare header numbers, such as "7"
            ' from "P 007", in list order.
            Form1.ListBox_F2.Items.Clear()
            Form1.ListBox_L2.Items.Clear()
            j = 0
            For i = 0 To k - 1
                clm1 = CStr(ListBox_sb.Items(i))
                If Microsoft.VisualBasic.Mid(clm1, 1, 5) <> "     " Then
                    clm1_s(j) = Microsoft.VisualBasic.Mid(clm1, 1, 5).Trim
                    clm3_s(j) = CStr(i)
                    clm4_s(j) = Microsoft.VisualBasic.Mid(clm1, 2, 4).Trim
                    j = j + 1
                End If
            Next i

            For i = 0 To j - 1
                ListBox1.Items.Insert(i, clm1_s(i).PadLeft(5) + clm3_s(i).PadLeft(10))
                Form1.ListBox_F2.Items.Insert(i, clm4_s(i))
                Form1.ListBox_L2.Items.Insert(i, clm4_s(i))
            Next i
            j = 0
            For i = 0 To k - 1
                clm1 = CStr(ListBox_sb.Items(i))
                If Microsoft.VisualBasic.Mid(clm1, 1, 5) <> "     " Then
                    clm1 = clm1_s(j).PadLeft(5) + Microsoft.VisualBasic.Mid(clm1, 6, Microsoft.VisualBasic.Len(clm1) - 5)
                    ListBox_sb.Items(i) = clm1
                    j = j + 1
                End If
            Next i
            TextBox_sb1.Text = (j + 1).ToString("##0")
        End If

        ' When ksb was already 0, Form1's lists are not refreshed, and the check below uses their
        ' existing contents.
        Me.Hide()
        Form1.Show()

        If Form1.ListBox_F2.Items.Count > 0 Then Form1.ListBox_F2.SelectedIndex = 0
        If Form1.ListBox_L2.Items.Count > 0 Then Form1.ListBox_L2.SelectedIndex = 0

        Dim i_sb, j_sb, kMAX As Integer
        Dim found As Boolean

        i_sb = 0
        ' i_sb becomes 1 when a Form1 row refers to a block number absent from the matching list.
        kMAX = Form1.HScrolledListBox_L.Items.Count - 1
        Dim i1_sb, i2_sb As Integer
        For j_sb = 0 To kMAX
            Dim clm1_sb As String = CStr(Form1.HScrolledListBox_L.Items(j_sb))
            ' These checks read rows where character 5 (check code) is blank, kd in characters 15 to
            ' 17 is "1", and kt in characters 18 to 22 holds a block number. Shorter rows throw.
            ' The i_sb test stops both loops at the first missing number, so only one message is
            ' shown.
            If i_sb = 0 And clm1_sb.Substring(4, 1) = " " And clm1_sb.Substring(14, 3).Trim = "1" Then
                found = False
                For i1_sb = 0 To Form1.ListBox_L2.Items.Count - 1
                    If CInt(Form1.ListBox_L2.Items(i1_sb)) = CInt(clm1_sb.Substring(17, 5)) Then
                        found = True
                        Exit For
                    End If
                Next i1_sb
                If Not found Then
                    i_sb = 1
                    Exit For
                End If
            End If
        Next j_sb

        kMAX = Form1.HScrolledListBox_F.Items.Count - 1
        For j_sb = 0 To kMAX
            Dim clm1_sb As String = CStr(Form1.HScrolledListBox_F.Items(j_sb))
            If i_sb = 0 And clm1_sb.Substring(4, 1) = " " And clm1_sb.Substring(14, 3).Trim = "1" Then
                found = False
                For i2_sb = 0 To Form1.ListBox_F2.Items.Count - 1
                    If CInt(Form1.ListBox_F2.Items(i2_sb)) = CInt(clm1_sb.Substring(17, 5)) Then
                        found = True
                        Exit For
                    End If
                Next i2_sb
                If Not found Then
                    i_sb = 1
                    Exit For
                End If
            End If
        Next j_sb

        ' ksb is cleared after the check, whether or not a missing block was reported.
        If i_sb = 1 Then MessageBox.Show(msg1_c10, "Caution at Sub.dat setting", MessageBoxButtons.OK)
        ksb = 0
    End Sub

    ''' <summary>
    ''' Enforces a minimum size of 875 by 290, and the lists and panel grow with the form by fixed
    ''' margins.
    ''' </summary>
    Private Sub Form6_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If Me.Height < 290 Then Me.Height = 290
        If Me.Width < 875 Then Me.Width = 875
        Panel_sb.Height = Me.Height - 94
        TextBox_sb.Height = Me.Height - 147
        ListBox1.Height = Me.Height - 94
        ListBox_sb.Height = Me.Height - 94
        ListBox_sb.Width = Me.Width - 522
    End Sub

    ''' <summary>
    ''' Shows Button_draw only while some ListBox1 entry is selected. Before the first selected
    ''' entry, it measures ListBox_sb rows at the same positions to set the horizontal scroll width.
    ''' </summary>
    Private Sub ListBox_sb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox_sb.SelectedIndexChanged
        Dim clm1 As String
        Dim i, kMAX As Integer
        Button_draw.Visible = False
        kMAX = 0
        For i = 0 To ListBox1.Items.Count - 1
            If ListBox1.GetSelected(i) = True Then
                Button_draw.Visible = True
                Exit For
            End If

            clm1 = CStr(ListBox_sb.Items(i))
            If Len(clm1) > kMAX Then kMAX = Len(clm1)
        Next

        ' The width allows 6.2 pixels per character, so a longest row of 90 characters gives 558.
        ListBox_sb.HorizontalExtent = CInt(kMAX * 6.2)
    End Sub

    ''' <summary>
    ''' Selects every row of the clicked block. The start is the row position stored in the entry,
    ''' and the end is the row before the next entry's start, or the last row for the final entry.
    ''' </summary>
    Private Sub ListBox1_Click(sender As Object, e As EventArgs) Handles ListBox1.Click
        If ListBox1.Items.Count = 0 Or ListBox1.SelectedIndex = -1 Then Exit Sub

        ListBox_sb.SelectedIndex = -1

        Dim j_s, k_s_st, k_s_ed As Integer
        j_s = ListBox1.SelectedIndex
        ' Characters 11 to 20 of an index entry hold the row position. With entries at rows 3 and
        ' 12, clicking the first covers rows 3 to 11.
        k_s_st = CInt(Mid(CStr(ListBox1.Items(j_s)), 11, 10).Trim)
        If ListBox1.SelectedIndex = ListBox1.Items.Count - 1 Then
            k_s_ed = ListBox_sb.Items.Count - 1
        Else
            k_s_ed = CInt(Mid(CStr(ListBox1.Items(j_s + 1)), 11, 10).Trim) - 1
        End If

        Dim j_sb As Integer
        For j_sb = k_s_st To k_s_ed
            ListBox_sb.SelectedIndex = j_sb
        Next j_sb

        Dim i_sb As Integer
        Button_draw.Visible = False
        For i_sb = 0 To ListBox1.Items.Count - 1
            If ListBox1.GetSelected(i_sb) = True Then
                Button_draw.Visible = True
                Exit For
            End If
        Next i_sb
    End Sub

    ''' <summary>
    ''' Previews the selected block. sub.dat is temporarily reduced to the selected rows, wsems.dat
    ''' is written from Form1's sizes, and ems.exe runs and is waited for. wscnt.exe is then started
    ''' with a scale step, and sub.dat is restored from the copy taken first.
    ''' </summary>
    Private Sub Button_draw_Click(sender As Object, e As EventArgs) Handles Button_draw.Click
        Dim clm1, clm2, clm3, clm34, clm4, clm5, clm6, clm7, clm8 As String
        Dim nfl1, kread1 As Integer
        Dim ProcHdl, ExitCode, exeProcess As Long
        Dim fn, fnems As String
        Dim mem, dx, d1, d2, dw As Single

        Cursor.Current = Cursors.WaitCursor

        Form7.Hide()

        fn = CurDir + "\sub.dat"
        Dim fnwe = System.IO.Path.GetFileName(fn)

        ' The whole current sub.dat is kept in clm6 so it can be written back afterwards. This
        ' step requires that sub.dat already exists.
        Dim fsReadsb As New System.IO.FileStream(fn, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.ReadWrite)
        Dim sr As New System.IO.StreamReader(fsReadsb, System.Text.Encoding.GetEncoding("shift_jis"))
        clm6 = ""
        Do While sr.Peek() > -1
            clm1 = sr.ReadLine() + vbCrLf
            clm6 = clm6 + clm1
        Loop
        sr.Dispose()

        ' Only the selected rows are written, in selection order. clm8 takes the block number from
        ' characters 2 to 5 of the first of them.
        Dim sw = New System.IO.StreamWriter(fn, False, System.Text.Encoding.GetEncoding("shift_jis"))
        kread1 = 0
        clm8 = ""
        For Each clm1 In ListBox_sb.SelectedItems
            If kread1 = 0 Then clm8 = Mid(clm1, 2, 4)

            sw.WriteLine(clm1)
            kread1 = kread1 + 1
        Next
        sw.Close()

        ' The selection must be non-empty and must start at a header. Otherwise sub.dat is
        ' restored and msg6_c03 is shown.
        If kread1 = 0 Or clm8.Trim = "" Then
            Dim swBack = New System.IO.StreamWriter(fn, False, System.Text.Encoding.GetEncoding("shift_jis"))
            swBack.Write(clm6)
            swBack.Close()
            MessageBox.Show(msg6_c03, "Caution", MessageBoxButtons.OK)
            Exit Sub
        End If

        fnems = CurDir + "\wsems.dat"
        Dim fnweems = System.IO.Path.GetFileName(fnems)
        Dim swems = New System.IO.StreamWriter(fnems, False, System.Text.Encoding.GetEncoding("shift_jis"))
        ' A size on Form1 that does not convert throws below. wsems.dat is then closed and the
        ' full sub.dat written back before the error goes on.
        Try

        clm1 = "*      wdx(um)   wdy(um)   dxy(um)    dz(um)"
        swems.WriteLine(clm1)
        clm3 = Form1.TextBox_A1.Text
        d1 = CSng(clm3)
        clm4 = d1.ToString("##0.0###").Trim
        clm3 = Form1.TextBox_A2.Text
        d2 = CSng(clm3)
        clm34 = d2.ToString("##0.0###").Trim
        ' If one window size is zero, the other is used for both. The test uses CInt, so a value
        ' that rounds to 0, such as 0.4, counts as zero.
        If CInt(Form1.TextBox_A1.Text) = 0 Then
            clm4 = clm34
        ElseIf CInt(Form1.TextBox_A2.Text) = 0 Then
            clm34 = clm4
        End If
        clm3 = Form1.TextBox_A3.Text
        dx = CSng(clm3)
        clm5 = dx.ToString("##0.0###").Trim
        clm3 = Form1.TextBox_A4.Text
        dw = CSng(clm3)
        clm2 = dw.ToString("##0.0###").Trim
        clm1 = clm4.PadLeft(10) + clm34.PadLeft(10) + clm5.PadLeft(10) + clm2.PadLeft(10)
        swems.WriteLine(clm1)

        ' The stage and centre offsets are always written as 0.0.
        clm1 = "*      stx(um)   sty(um)   csx(um)   csy(um)"
        swems.WriteLine(clm1)
        clm3 = "0.0"
        dx = CSng(clm3)
        clm4 = dx.ToString("##0.0###").Trim
        clm3 = "0.0"
        dx = CSng(clm3)
        clm34 = dx.ToString("##0.0###").Trim
        clm3 = "0.0"
        dx = CSng(clm3)
        clm5 = dx.ToString("##0.0###").Trim
        clm3 = "0.0"
        dx = CSng(clm3)
        clm2 = dx.ToString("##0.0###").Trim
        clm1 = clm4.PadLeft(10) + clm34.PadLeft(10) + clm5.PadLeft(10) + clm2.PadLeft(10)
        swems.WriteLine(clm1)

        clm1 = "* km   *    Name  ko        an        ab        ak"
        clm7 = clm1
        For nfl1 = 0 To 0
            clm1 = "   1       -SiO2   1       1.0       0.0       0.0"
            clm7 = clm7 + vbCrLf + clm1
        Next

        clm1 = "* kr         * kd   kt      ps(deg)   px(um)    py(um)    wx(um)    wy(um)    sx(um)    sy(um)    xp"
        clm7 = clm7 + vbCrLf + clm1
        For nfl1 = 0 To 0
            clm1 = "  1#            0    0     0.0      1.50      1.50     0.500      0.50      0.00      0.00       0.0"
            clm7 = clm7 + vbCrLf + clm1
        Next

        clm1 = "* kf   km   kr kd   kt      ps(deg)   px(um)    py(um)    wx(um)    wy(um)    sx(um)    sy(um)    xp        xq"
        clm7 = clm7 + vbCrLf + clm1
        For nfl1 = 0 To 0
            ' The kf row points at the previewed block by putting clm8, padded to 5, in the kt
            ' column.
            clm1 = "0001    1    0  1" + clm8.PadLeft(5) + "     0.0      0.00      0.00      0.00      0.00     0.000      0.00       0.0       0.0"
            clm7 = clm7 + vbCrLf + clm1
        Next

        clm1 = "* kb  kl  km  kp       tk   kf    *    *    *    *    *    *    *    *    *    *    *    *    *    *    *    *"
        clm7 = clm7 + vbCrLf + clm1
        For nfl1 = 0 To 0
            clm1 = "   1   0   0   0     0.40    1    0"
            clm7 = clm7 + vbCrLf + clm1
        Next
        swems.WriteLine(clm7)
        swems.Close()

        ' 既存プロセスの起動
        exeProcess = Microsoft.VisualBasic.Shell("""" + CurDir + "\ems.exe""", AppWinStyle.MinimizedFocus)

        ' プロセスの終了待ちを行う
        Const PROCESS_QUERY_INFORMATION = &H400
        ' The wait works the same way as the afm.exe wait in Add_sb.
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

        ' The scale step is the larger window size divided by 3, rounded down to the 1-2-5 series
        ' between 0.01 and 10. For example, 20 and 12 give 6.67, which becomes "5".
        dx = CSng(Form1.TextBox_A1.Text)
        dw = CSng(Form1.TextBox_A2.Text)
        dx = Math.Max(dx, dw)
        mem = CSng(dx / 3.0)
        If mem >= 10 Then
            clm7 = "10"
        ElseIf mem >= 5 Then
            clm7 = "5"
        ElseIf mem >= 2 Then
            clm7 = "2"
        ElseIf mem >= 1 Then
            clm7 = "1"
        ElseIf mem >= 0.5 Then
            clm7 = "0.5"
        ElseIf mem >= 0.2 Then
            clm7 = "0.2"
        ElseIf mem >= 0.1 Then
            clm7 = "0.1"
        ElseIf mem >= 0.05 Then
            clm7 = "0.05"
        ElseIf mem >= 0.02 Then
            clm7 = "0.02"
        Else
            clm7 = "0.01"
        End If

        ' wscnt.exe gets the arguments "sub 0", the step and kuse, and is started without waiting
        ' for it to finish.
        exeProcess = Microsoft.VisualBasic.Shell("""" + CurDir + "\wscnt.exe"" sub 0 " + clm7 + " " + CStr(kuse), AppWinStyle.NormalFocus)

        Finally
        ' Runs on success or on a conversion error. It closes wsems.dat and writes the full
        ' sub.dat back, and any error then propagates, which skips the colour changes below.
        swems.Close()
        Dim swRestore = New System.IO.StreamWriter(fn, False, System.Text.Encoding.GetEncoding("shift_jis"))
        swRestore.Write(clm6)
        swRestore.Close()
        End Try

        ' Colours Form1's draw button and, depending on kfrm, the Run button of Form2, Form3 or
        ' Form4.
        Form1.Button_draw.BackColor = System.Drawing.Color.FromArgb(255, 192, 192)
        If kfrm = 2 Then
            Form2.Run.BackColor = System.Drawing.Color.FromArgb(255, 192, 192)
        ElseIf kfrm = 3 Then
            Form3.Run.BackColor = System.Drawing.Color.FromArgb(255, 192, 192)
        ElseIf kfrm = 4 Then
            Form4.Run.BackColor = System.Drawing.Color.FromArgb(255, 192, 192)
        End If

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' The title is built from Fcap, and tooltips stay up for three seconds.
    ''' </summary>
    Private Sub Form6_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Wsems / \" + Fcap + " / sub.dat setting"
        ToolTip1.AutoPopDelay = 3000
    End Sub

    ''' <summary>
    ''' Opens Form7 430 pixels to the right of this form, showing help text for the field. kfrm is
    ''' set to 6 before Scl7 runs, and the height is fitted to the text box and picture.
    ''' </summary>
    Private Sub TextBox_sb2_DoubleClick(sender As Object, e As EventArgs) Handles TextBox_sb2.DoubleClick
        Form7.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New System.Drawing.Size(430, 0)

        Form7.TextBox1.Text = msg6_s01
        kfrm = 6
        Call Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' Same as the TextBox_sb2 help, using msg6_s02.
    ''' </summary>
    Private Sub TextBox_sb3_DoubleClick(sender As Object, e As EventArgs) Handles TextBox_sb3.DoubleClick
        Form7.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New System.Drawing.Size(430, 0)

        Form7.TextBox1.Text = msg6_s02
        kfrm = 6
        Call Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42

    End Sub

    ''' <summary>
    ''' Closing goes through Button_sb, so it gives the same save prompt and Form1 check. The close
    ''' is not cancelled.
    ''' </summary>
    Private Sub Form6_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Button_sb.PerformClick()
    End Sub

    Private Sub Form6_Click(sender As Object, e As EventArgs) Handles Me.Click

    End Sub

    Private Sub Form6_DoubleClick(sender As Object, e As EventArgs) Handles Me.DoubleClick
        Form1.Show()
        Form1.BringToFront()
    End Sub

    Private Sub TextBox_sb1_TextChanged(sender As Object, e As EventArgs) Handles TextBox_sb1.TextChanged

    End Sub

    ''' <summary>
    ''' Reorders whole blocks by number. Sorted keys give the new order, each block's rows are
    ''' copied in that order through ListBox_sbd, and the index is rebuilt. Header labels are kept
    ''' as they are.
    ''' </summary>
    Private Sub Button_sort_Click(sender As Object, e As EventArgs) Handles Button_sort.Click
        Dim clm1, clm2, STR1, STR2 As String
        Dim i, k, n, st, fi As Integer
        Dim nlist(10000) As Integer

        If ListBox1.Items.Count = 0 Then Exit Sub

        ksb = 1

        ListBox1d.Items.Clear()
        ListBox_sbd.SelectedItems.Clear()
        For i = 0 To ListBox1.Items.Count - 1
            clm1 = CStr(ListBox1.Items(i))
            ' The key is the block number plus the original position. For example, label "P 007"
            ' or "    7" at position 3 gives "0007.0003". The P or A prefix and the padding are left
            ' out, so both kinds of block sort by number alone.
            STR1 = CInt(Val(clm1.Substring(1, 4))).ToString("0000") + "." + i.ToString("0000")
            ListBox1d.Items.Add(STR1)
        Next i
        ' Sorted compares the keys as strings. The number is zero-padded to four digits, so
        ' string order matches numeric order from 0 to 9999. The ".index" suffix keeps blocks with
        ' equal numbers in their old order.
        ListBox1d.Sorted = True

        ' Characters 6 to 9 of each sorted key are the block's old index position. nlist maps new
        ' position to old.
        For i = 0 To ListBox1.Items.Count - 1
            clm1 = CStr(ListBox1d.Items(i))
            STR2 = clm1.Substring(5, 4)
            nlist(i) = Integer.Parse(STR2)
        Next

        ListBox1d.Sorted = False
        ListBox1d.Items.Clear()
        ' ListBox1d now holds the index entries in sorted order, with their old row positions.
        For i = 0 To ListBox1.Items.Count - 1
            k = nlist(i)
            clm1 = CStr(ListBox1.Items(k))
            ListBox1d.Items.Add(clm1)
        Next

        ' Each block's rows are copied using the old start and end positions, taken from the next
        ' entry in the old index or the last row.
        ListBox_sbd.Items.Clear()
        For i = 0 To ListBox1.Items.Count - 1
            k = nlist(i)
            clm1 = CStr(ListBox1.Items(k))
            n = CInt(Microsoft.VisualBasic.Mid(clm1, 11, 10).Trim)
            If k = ListBox1.Items.Count - 1 Then
                fi = ListBox_sb.Items.Count - 1
            Else
                clm2 = CStr(ListBox1.Items(k + 1))
                fi = CInt(Microsoft.VisualBasic.Mid(clm2, 11, 10).Trim) - 1
            End If

            For st = n To fi
                ListBox_sbd.Items.Add(ListBox_sb.Items(st))
            Next st
        Next i

        ' Both lists are replaced by the reordered copies, and the index then gets fresh start
        ' positions for the new layout.
        ListBox1.Items.Clear()
        For i = 0 To ListBox1d.Items.Count - 1
            ListBox1.Items.Add(ListBox1d.Items(i))
        Next i
        ListBox_sb.Items.Clear()
        For i = 0 To ListBox_sbd.Items.Count - 1
            ListBox_sb.Items.Add(ListBox_sbd.Items(i))
        Next i

        Dim clm1_s(2000) As String
        Dim clm3_s(2000) As String
        Dim clm4_s(2000) As String
        ' The header arrays take at most 2001 headers here, although nlist has room for more.
        k = ListBox_sb.Items.Count
        ListBox1.Items.Clear()
        n = 0
        For i = 0 To k - 1
            clm1 = CStr(ListBox_sb.Items(i))
            If Microsoft.VisualBasic.Mid(clm1, 1, 5) <> "     " Then
                clm1_s(n) = Microsoft.VisualBasic.Mid(clm1, 1, 5).Trim
                clm3_s(n) = CStr(i)
                n = n + 1
            End If
        Next i

        For i = 0 To n - 1
            ListBox1.Items.Insert(i, clm1_s(i).PadLeft(5) + clm3_s(i).PadLeft(10))
        Next i

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Draws rows with a peach background when selected and white otherwise, in black regular text
    ''' at the row's origin. An empty list reports index -1 and draws nothing.
    ''' </summary>
    Private Sub ListBox_sb_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ListBox_sb.DrawItem
        If (ListBox_sb.Items.Count < 0) Or (e.Index < 0) Then
            Return
        End If
        ' コントロールに標準の方法で描画背景と境界線を描く
        e.DrawBackground()

        If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
            e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        Else
            e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        End If

        ' リストボックス項目の色を指定してテキスト文字を描く
        Using brush As New SolidBrush(Color.Black)
            ' 項目テキストの書体を取得する
            Using font As Font = New Font(e.Font, FontStyle.Regular)
                e.Graphics.DrawString(CStr(ListBox_sb.Items(e.Index)), font, brush, e.Bounds.X, e.Bounds.Y)
            End Using
        End Using
        ' フォーカスを持っていれば選択のしるしを描く
        e.DrawFocusRectangle()

    End Sub

    ''' <summary>
    ''' Draws the index list the same way as ListBox_sb.
    ''' </summary>
    Private Sub ListBox1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ListBox1.DrawItem
        If (ListBox1.Items.Count < 0) Or (e.Index < 0) Then
            Return
        End If
        ' コントロールに標準の方法で描画背景と境界線を描く
        e.DrawBackground()

        If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
            e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        Else
            e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        End If
        ' リストボックス項目の色を指定してテキスト文字を描く
        Using brush As New SolidBrush(Color.Black)
            ' 項目テキストの書体を取得する
            Using font As Font = New Font(e.Font, FontStyle.Regular)
                e.Graphics.DrawString(CStr(ListBox1.Items(e.Index)), font, brush, e.Bounds.X, e.Bounds.Y)
            End Using
        End Using
        ' フォーカスを持っていれば選択のしるしを描く
        e.DrawFocusRectangle()

    End Sub

    ''' <summary>
    ''' Copies the selected rows to the clipboard, each followed by CRLF, in selection order.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim s As String = Nothing
        For Each mem In ListBox_sb.SelectedItems
            s &= mem & vbCrLf
        Next

        ' 選択されている項目をクリップボードにコピーする
        Clipboard.Clear()
        ' The clipboard is cleared even when nothing is selected. Text is set only when at least
        ' one row was collected.
        If s IsNot Nothing Then Clipboard.SetText(s)
    End Sub
End Class
