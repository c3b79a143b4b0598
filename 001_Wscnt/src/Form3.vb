' Turns pasted lines of whitespace-separated values into rows of a list box, which can be copied,
' removed, saved as a Shift-JIS text file ending in a "c" line, or loaded back from such a file.
' Add_Click normalizes each pasted line and recognizes six-value, 60-character header rows. When
' every pasted row has the same value count, it inserts a header built from the column count, row
' count and the wx, wy, m1 and m2 boxes above the new rows. The mouse handlers share DragStartIdx:
' a press records a row, moving with the left button extends the selection, and a release on the
' same row selects that header's block of rows.
Imports System.IO
Imports System.Text
Imports System.ComponentModel

Public Class Form3

    ''' <summary>
    ''' Row under the last mouse press, or -1 when none; MouseUp sets it back to -1 after handling a
    ''' click.
    ''' </summary>
    Public DragStartIdx As Integer = -1

    Private Sub Clear_Click(sender As Object, e As EventArgs) Handles Clear.Click
        TextBox1.Text = ""
    End Sub

    Private Sub Rm_Click(sender As Object, e As EventArgs) Handles Rm.Click
        Cursor.Current = Cursors.WaitCursor

        With ListBox1
            ' The selection is taken and cleared first, then the rows go from the last one up, so
            ' the indexes still hold (Mono's list does not shift its selection on a removal).
            Dim sel() As Integer = .SelectedIndices.Cast(Of Integer)().ToArray()
            .ClearSelected()
            For i = sel.Length - 1 To 0 Step -1
                .Items.RemoveAt(sel(i))
            Next
        End With

        ListBox1.SelectedItems.Clear()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub Add_Click(sender As Object, e As EventArgs) Handles Add.Click
        Cursor.Current = Cursors.WaitCursor

        Dim line, line_t, line_b As String
        Dim stringreader As New StringReader(TextBox1.Text)
        Dim num0, num1 As Integer
        Dim num, num_col_z, num_line_z As Integer
        Dim strArry As String()

        CheckBox1.Checked = False
        num1 = 0

        Do While stringreader.Peek() > -1
            ' Tabs become spaces and one pass collapses double spaces, so runs of three or more
            ' spaces still leave empty pieces after Split, which the loop below skips.
            line = stringreader.ReadLine.Trim.Replace(vbTab, " ").Replace("  ", " ")
            line_t = ""
            line_b = ""

            strArry = line.Split(" "c)

            ' num still holds the previous row's value count here (0 before the first row), so
            ' num0 is what the current row is checked against.
            num0 = num
            num = 0
            num_col_z = 0

            For Each stb1 As String In strArry
                stb1 = stb1.Trim
                If stb1 <> "" Then
                    num += 1
                    line_t = line_t + stb1 + " "
                    ' Each value is right-aligned in a 10-character field, so "12" becomes eight
                    ' spaces then "12"; PadLeft never cuts a longer value.
                    line_b += stb1.PadLeft(10)
                    num_col_z += 1
                End If
            Next

            ' Six values of at most 10 characters each give exactly 60 characters, and such a row
            ' is kept as a header in fixed-width form with its first two values shown as nx and
            ' ny; a longer value makes line_b exceed 60, and the row is kept space-joined.
            If num_col_z = 6 And Len(line_b) = 60 Then
                line_t = line_b
                TextBox_nx.Text = line_t.Substring(0, 10).Trim
                TextBox_ny.Text = line_t.Substring(10, 10).Trim

            Else
                line_t = line_t.Trim
            End If

            ' num counts the row's values, not the empty pieces, and is compared with the
            ' previous row's count. Any difference marks the rows as uneven, and then no header is
            ' added below.
            If num0 > 0 And num <> num0 Then
                CheckBox1.Checked = True
            End If

            If Len(line_t) > num_line_z Then
                num_line_z = Len(line_t)
            End If

            ListBox1.Items.Insert(ListBox1.Items.Count, line_t)
            num1 += 1
        Loop

        ' The scroll width is the longest row's length times 6.2, so a 60-character row gives 372.
        ListBox1.HorizontalExtent = (num_line_z) * 6.2

        ' With even rows, num is the last row's value count and num1 the rows read in this call,
        ' so 4 rows of 3 values give nx 3 and ny 4.
        If Not CheckBox1.Checked Then
            TextBox_nx.Text = num
            TextBox_ny.Text = num1

            line_t = TextBox_nx.Text.Trim.PadLeft(10)
            line_t = line_t + TextBox_ny.Text.Trim.PadLeft(10)
            line_t = line_t + TextBox_wx.Text.Trim.PadLeft(10)
            line_t = line_t + TextBox_wy.Text.Trim.PadLeft(10)
            line_t = line_t + TextBox_m1.Text.Trim.PadLeft(10)
            line_t = line_t + TextBox_m2.Text.Trim.PadLeft(10)

            ' Count - num1 is the index of the first row added in this call, so the header lands
            ' just above them; with 3 old rows and 4 new, it goes in at index 3.
            ListBox1.Items.Insert(ListBox1.Items.Count - num1, line_t)

        End If


        ' Drops a last row that contains "c", such as the end line of a saved file, when pasted
        ' text ends with it.
        If ListBox1.Items.Item(ListBox1.Items.Count - 1).contains("c") Then
            ListBox1.Items.RemoveAt(ListBox1.Items.Count - 1)
        End If

        TextBox1.Text = ""

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub ListBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles ListBox1.MouseDown
        ' IndexFromPoint gives -1 below the last row, which MouseMove and MouseUp treat as no
        ' start row.
        DragStartIdx = sender.IndexFromPoint(New Point(e.X, e.Y))

        ListBox1.SelectedItems.Clear()
        ListBox1.SelectedItems.Clear()

    End Sub


    Private Sub ListBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles ListBox1.MouseUp
        ' Any exception, such as Substring on a row shorter than 10 characters or reading row -1,
        ' ends the handler silently and skips the reset of DragStartIdx.
        Try
            Dim dropidx As Integer = sender.IndexFromPoint(New Point(e.X, e.Y))
            Dim num_t, i As Integer
            Dim line_t As String
            ' Only a press and release on the same row count as a click; after a drag, the
            ' selection MouseMove built is left alone.
            If (DragStartIdx = dropidx) Then
                ListBox1.SelectedItems.Clear()

                line_t = ListBox1.Items.Item(DragStartIdx)

                Dim strArry As String() = line_t.Split(" "c)
                num_t = 0

                For Each stb1 As String In strArry
                    If stb1.Trim <> "" Then
                        num_t += 1
                    End If
                Next

                If num_t = 6 And Len(line_t) = 60 Then
                    TextBox_nx.Text = line_t.Substring(0, 10).Trim
                    TextBox_ny.Text = line_t.Substring(10, 10).Trim
                End If

                ' A row whose first field equals nx starts a block, which is selected together
                ' with the following rows up to, but not including, the next row with that same
                ' first field, or to the list's end.
                If line_t.Substring(0, 10).Trim = TextBox_nx.Text.Trim Then
                    ListBox1.SetSelected(DragStartIdx, True)
                    If DragStartIdx < ListBox1.Items.Count - 1 Then
                        For i = DragStartIdx + 1 To ListBox1.Items.Count - 1
                            ' Rows shorter than 10 characters are compared by their whole text.
                            If Strings.Left(CStr(ListBox1.Items.Item(i)), 10).Trim = TextBox_nx.Text.Trim Then Exit For
                            ListBox1.SetSelected(i, True)
                        Next
                    End If
                End If

            End If

            DragStartIdx = -1

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ListBox1_Click(sender As Object, e As EventArgs) Handles ListBox1.Click

    End Sub

    Private Sub ListBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles ListBox1.MouseMove
        ' Rows between the pressed row and the row under the pointer are added to the selection in
        ' either direction; rows already selected are never deselected while dragging.
        If e.Button = MouseButtons.Left And DragStartIdx >= 0 Then
            Dim mvIdx As Integer = sender.IndexFromPoint(New Point(e.X, e.Y))

            If DragStartIdx >= 0 And mvIdx >= 0 And DragStartIdx <= mvIdx Then
                For i As Integer = DragStartIdx To mvIdx
                    ListBox1.SetSelected(i, True)
                Next
            End If
            If DragStartIdx >= 0 And mvIdx >= 0 And DragStartIdx >= mvIdx Then
                For i As Integer = mvIdx To DragStartIdx
                    ListBox1.SetSelected(i, True)
                Next
            End If
        End If
    End Sub 'ListBox1_MouseMove

    Private Sub Button_clear_Click(sender As Object, e As EventArgs) Handles Button_Clear.Click
        ListBox1.Items.Clear()
    End Sub

    Private Sub Save_Click(sender As Object, e As EventArgs) Handles Save.Click
        Dim PathName, FileName, readbuf As String
        Dim i As Integer
        Dim sWriter As StreamWriter

        If ListBox1.Items.Count = 0 Then Return

        With SaveFileDialog1
            If Form1.RadioButton_E.Checked Then
                .Title = "File selection"
            Else
                .Title = "ファイルの選択"
            End If

            .CheckFileExists = False
            .RestoreDirectory = True
            .Filter = "File pattern (*.*)|*.*"
            .FileName = "cnt.out"
        End With

        If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        ' The "c" line is added to the list itself, so it ends the saved file, and it is removed
        ' from the list again after writing.
        ListBox1.Items.Add("c")

        PathName = SaveFileDialog1.FileName
        FileName = System.IO.Path.GetFileName(PathName)

        ' False overwrites any existing file, and rows are written in Shift-JIS, the same encoding
        ' Open_Click reads.
        sWriter = New StreamWriter(PathName, False, Encoding.GetEncoding("shift_jis"))

        For i = 0 To ListBox1.Items.Count - 1
            readbuf = ListBox1.Items.Item(i)
            sWriter.WriteLine(readbuf)
        Next i

        sWriter.Close()

        ' Removes the "c" row added before writing, so the list is as it was before saving.
        ListBox1.Items.RemoveAt(ListBox1.Items.Count - 1)

    End Sub

    ''' <summary>
    ''' Replaces the whole list with the file's lines in order, keeping a trailing "c" line if the
    ''' file has one.
    ''' </summary>
    Private Sub Open_Click(sender As Object, e As EventArgs)
        Dim PathName, line As String
        Dim MyStream As FileStream
        Dim MyReader As StreamReader

        Dim enc As Encoding

        Dim i As Integer

        With OpenFileDialog1
            .InitialDirectory = CurDir()

            If Form1.RadioButton_E.Checked Then
                .Title = "File selection"
            Else
                .Title = "ファイルの選択"
            End If

            .RestoreDirectory = True
            .Filter = "File pattern (*.*)|*.*"
            .FileName = "cnt.out"
            .AddExtension = True
        End With


        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        'FileDialogのファイル名テキスト　コントロールから、ファイルパスを取得
        PathName = OpenFileDialog1.FileName

        ' FileShare.ReadWrite lets the file be opened even while another process has it open for
        ' writing.
        MyStream = New FileStream(PathName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
        enc = Encoding.GetEncoding("shift_jis")
        MyReader = New StreamReader(MyStream, enc)

        ListBox1.Items.Clear()

        i = 0
        Do While MyReader.Peek() > -1
            line = MyReader.ReadLine()

            ListBox1.Items.Insert(i, line)
            i += 1

        Loop
        MyReader.Dispose()

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub Button_return_Click(sender As Object, e As EventArgs) Handles Button_return.Click
        ' Form1 is shown again and this form is only hidden, so its rows stay in place for the
        ' next visit.
        Me.Hide()
        Form1.Show()

    End Sub

    Private Sub Form6_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolTip1.AutoPopDelay = 3000

    End Sub

    Private Sub Form6_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        ' Closing runs the same steps as the return button, so Form1 is shown whenever this form
        ' closes.
        Button_return.PerformClick()
    End Sub

    Private Sub Form6_Click(sender As Object, e As EventArgs) Handles MyBase.Click

    End Sub

    Private Sub Form6_DoubleClick(sender As Object, e As EventArgs) Handles MyBase.DoubleClick
        Form1.Show()
        Form1.BringToFront()
    End Sub

    Private Sub ListBox1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ListBox1.DrawItem

        ' e.Index is -1 when the list has no rows, and there is then nothing to draw.
        If (ListBox1.Items.Count < 0) Or (e.Index < 0) Then Return

        ' 背景描画
        e.DrawBackground()

        ' 項目が選択されているか調べる
        If Not ((e.State And DrawItemState.Selected) = DrawItemState.Selected) Then
            ' 選択されていない場合は白く塗りつぶす
            e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        Else
            ' 選択されている場合はハイライト色で塗りつぶす
            e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        End If

        ' 文字を描画する
        Using brush As SolidBrush = New SolidBrush(Color.Black)
            ' The text is drawn in a regular-style copy of the list's font, in black at the row's
            ' top-left corner, whatever the row's state.
            Using font As Font = New Font(e.Font, FontStyle.Regular)
                e.Graphics.DrawString(ListBox1.Items(e.Index), font, brush, e.Bounds.X, e.Bounds.Y)
            End Using
        End Using

        e.DrawFocusRectangle()
    End Sub 'ListBox1_DrawItem

    Private Sub Copy_Click(sender As Object, e As EventArgs) Handles Copy.Click
        Dim st0 As String
        Dim vo As Object

        If ListBox1.Items.Count = 0 Then Return

        ' st0 starts as Nothing, which concatenates as empty; each selected row is added with a
        ' CRLF ending, in the list's selection order.
        st0 = Nothing

        For Each vo In ListBox1.SelectedItems
            st0 = st0 & vo & vbCrLf
        Next

        ' With no rows selected, the clipboard is left unchanged.
        If String.IsNullOrEmpty(st0) Then Return

        Clipboard.Clear()
        Clipboard.SetText(st0)

    End Sub
    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

        ' Add_Click sets this box when row counts differ, which fires this handler; wx and wy only
        ' feed the header, and no header is built for uneven rows.
        If CheckBox1.Checked Then
            TextBox_wx.Enabled = False
            TextBox_wy.Enabled = False
        Else
            TextBox_wx.Enabled = True
            TextBox_wy.Enabled = True
        End If
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

End Class
