' Part of the main form that draws a vertical colour-scale bar with tick marks and max/min
' markers, loads line-based Shift-JIS text files, and gives some checkboxes a third state chosen
' by mouse button. Read and Read1 split a file into lines (arr or arr1), then walk header lines
' whose second token counts the lines that follow, recording each block start in nrr or nrr1. A
' trailing "c" line sets mcnt or mcnt1 to the block count, and Read also sets kread. On Read's
' first pass (kread = 0), CheckBox1's state picks the chunk size it reads with.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Message text for the caution box Read1 shows on files over 4 GB; it is passed through CStr
    ''' before display.
    ''' </summary>
    Public msg_c6 As Object

    'Windows フォーム デザイナーで必要です。

    '' ------------------------------------------   B-Meter -------------

    Private Sub B_meter(ByVal g As Graphics, ByVal x2 As Single, ByVal y2 As Single, ByVal [fvalue] As Double)

        ' The bar sits 25 px right of x2, is 20 px wide and wz1 tall, with its bottom edge at y2;
        ' fvalue is reassigned from each slice's position before it is used.
        Dim w1 As Single = 20
        Dim dy, y1 As Single
        Dim x1 As Single = x2 + 25
        Dim iR, iG, iB As Integer
        Dim myPen As System.Drawing.Pen
        Dim brush1 As System.Drawing.SolidBrush
        Dim i As Single
        Dim s As Double

        y2 = (y2)
        y1 = wz1
        ' 101 slices: dy = wz1/101 and slice j's top is y2 - wz1 + (100 - j)*dy, so j = 0 is the
        ' bottom slice and j = 100 the top. With wz1 = 202, dy = 2 and slice 0 spans y2-2 to y2.
        For j As Integer = 0 To 100
            dy = y1 / 101
            i = (y2 - y1 + (100 - j) * dy)
            s = CDbl(j / 100)      '  0<=s<=1

            ' Each pass of log10(9s + 1) keeps 0 at 0 and 1 at 1 but lifts the middle: s = 0.5
            ' becomes log10(5.5) ≈ 0.74, so more passes push more of the bar toward the top
            ' colours.
            If (CheckBox7.Checked) Then
                For k As Long = 1 To Convert.ToInt64(NumericUpDown9.Value)
                    s = Math.Log10(9 * s + 1)
                Next
            End If

            [fvalue] = s

            ' The rainbow schemes split 0..1 into five bands of 0.2, and the slope 1275 = 255/0.2
            ' sweeps one channel across 0..255 within a band. For example fvalue 0.3 falls in the
            ' second band and gives iR = Int(0.1*1275) = 127 with green at 255. Values outside
            ' 0..1 map to white.
            If (RadioButton6.Checked) Then

                If ([fvalue] < 0 Or [fvalue] > 1) Then
                    iR = 255
                    iG = 255
                    iB = 255
                ElseIf ([fvalue] < 0.2) Then
                    iR = 255
                    iG = 255
                    iB = 255 - Int([fvalue] * 1275)
                ElseIf ([fvalue] < 0.4) Then
                    iR = Int((0.4 - [fvalue]) * 1275)
                    iG = 255
                    iB = 0
                ElseIf ([fvalue] < 0.6) Then
                    iR = 0
                    iG = 255
                    iB = Int(([fvalue] - 0.4) * 1275)
                ElseIf ([fvalue] < 0.8) Then
                    iR = Int(([fvalue] - 0.6) * 1275)
                    iG = Int((0.8 - [fvalue]) * 1275)
                    iB = 255
                Else
                    iR = Int((1 - [fvalue]) * 1275)
                    iG = 0
                    iB = 255
                End If

            ElseIf (RadioButton1.Checked) Then
                If ([fvalue] < 0 Or [fvalue] > 1) Then
                    iR = 255
                    iG = 255
                    iB = 255
                ElseIf ([fvalue] < 0.2) Then
                    iR = 255
                    iG = Int([fvalue] * 1275)
                    iB = 0
                ElseIf ([fvalue] < 0.4) Then
                    iR = Int((0.4 - [fvalue]) * 1275)
                    iG = 255
                    iB = 0
                ElseIf ([fvalue] < 0.6) Then
                    iR = 0
                    iG = 255
                    iB = Int(([fvalue] - 0.4) * 1275)
                ElseIf ([fvalue] < 0.8) Then
                    iR = Int(([fvalue] - 0.6) * 1275)
                    iG = Int((0.8 - [fvalue]) * 1275)
                    iB = 255
                Else
                    iR = Int((1 - [fvalue]) * 1275)
                    iG = 0
                    iB = 255
                End If

            ElseIf (RadioButton2.Checked) Then
                If ([fvalue] < 0 Or [fvalue] > 1) Then
                    iR = 255
                    iG = 255
                    iB = 255
                Else
                    iR = CInt((1 - [fvalue]) * 255)
                    iG = CInt((1 - [fvalue]) * 255)
                    iB = 255
                End If

            ElseIf (RadioButton3.Checked) Then
                If ([fvalue] < 0 Or [fvalue] > 1) Then
                    iR = 255
                    iG = 255
                    iB = 255
                Else
                    iR = CInt((1 - [fvalue]) * 255)
                    iG = 255
                    iB = CInt((1 - [fvalue]) * 255)
                End If

            ElseIf (RadioButton4.Checked) Then
                If ([fvalue] < 0 Or [fvalue] > 1) Then
                    iR = 255
                    iG = 255
                    iB = 255
                Else
                    iR = 255
                    iG = CInt((1 - [fvalue]) * 255)
                    iB = CInt((1 - [fvalue]) * 255)
                End If

            ElseIf (RadioButton5.Checked) Then
                If ([fvalue] < 0 Or [fvalue] > 1) Then
                    iR = 255
                    iG = 255
                    iB = 255
                Else
                    iR = CInt((1 - [fvalue]) * 255)
                    iG = CInt((1 - [fvalue]) * 255)
                    iB = CInt((1 - [fvalue]) * 255)
                End If

                '' RadioButton7
            ElseIf (RadioButton7.Checked) Then
                ' RadioButton7 paints black only when CheckBox2 is checked; otherwise every slice
                ' is white.
                If (CheckBox2.Checked) Then
                    If ([fvalue] < 0 Or [fvalue] > 1) Then
                        iR = 255
                        iG = 255
                        iB = 255
                    Else
                        iR = 0
                        iG = 0
                        iB = 0
                    End If
                Else
                    iR = 255
                    iG = 255
                    iB = 255
                End If


            End If

            ' Color.FromArgb takes alpha, red, green, blue, so iB fills the red channel and iR the
            ' blue one. If no scheme button is checked, the previous slice's colour is reused,
            ' black for the first slice.
            brush1 = New System.Drawing.SolidBrush(Color.FromArgb(alpha, iB, iG, iR))
            g.FillRectangle(brush1, x1, i, w1, dy)
            brush1.Dispose()
        Next

        ' Outline the whole bar and draw leader lines from x2 to its top and bottom edges.
        myPen = New System.Drawing.Pen(Color.Black, 1)
        dy = y1
        i = y2 - y1
        g.DrawRectangle(myPen, x1, i, w1, dy)
        g.DrawLine(myPen, x2, i, x1, i)
        g.DrawLine(myPen, x2, i + dy, x1, i + dy)

        ' NumericUpDown2.Value - 1 ticks, 6 px long on the right edge, divide the bar into
        ' NumericUpDown2.Value equal parts; with 5 they sit at 1/5 to 4/5 of the height from the
        ' top. A value of 1 or less draws none.
        For j As Decimal = 1 To NumericUpDown2.Value - 1
            g.DrawLine(myPen, x1 + w1, i + j / NumericUpDown2.Value * dy, x1 + w1 + 6, i + j / NumericUpDown2.Value * dy)
        Next

        ' Place the fmax1 marker on a scale whose top is fmax2 and bottom fmin2. Example: fmin2 =
        ' 0, fmax2 = 10, fmax1 = 8, dy = 100 puts i 20 px below the top. An empty range leaves i
        ' at the top instead of dividing by zero.
        If (fmax2 = fmin2) Then
            i = i + 0
        Else
            i = i + (dy - (fmax1 - fmin2) / (fmax2 - fmin2) * dy)
        End If

        If (fmax1 <= fmax2 And fmax1 >= fmin2) Then
            g.DrawLine(myPen, x1, i, x1 + w1, i)     'fmax
        End If

        ' i moves on from the fmax1 position by the scaled gap fmax1 - fmin1, so with fmin1 = 2
        ' the example lands 80 px below the top. Each marker is drawn only if its value lies
        ' within fmin2..fmax2.
        If (fmax2 = fmin2) Then
            i = i + 0
        Else
            i = i + (fmax1 - fmin1) / (fmax2 - fmin2) * dy
        End If

        If (fmin1 <= fmax2 And fmin1 >= fmin2) Then
            g.DrawLine(myPen, x1, i, x1 + w1, i)     'fmin
        End If

        myPen.Dispose()

    End Sub

    ''' <summary>
    ''' A right press sets the indeterminate state labelled Cycle; any other press labels it Stream
    ''' and turns an indeterminate box into Checked. Read tests the Checked property, which is also
    ''' true while indeterminate.
    ''' </summary>
    Private Sub CheckBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox1.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            CheckBox1.CheckState = System.Windows.Forms.CheckState.Indeterminate
            CheckBox1.Text = "Cycle"
        Else
            CheckBox1.Text = "Stream"
            Select Case CheckBox1.CheckState
                Case System.Windows.Forms.CheckState.Unchecked
                    CheckBox1.CheckState = System.Windows.Forms.CheckState.Unchecked
                Case Else
                    CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Loads the file at path into arr and indexes its blocks, retrying every ts0 ms until the file
    ''' yields more than one line. Any exception sets kskp to 1 and ncnt to at least 1, then leaves.
    ''' </summary>
    Public Sub Read()
        Try
            Do
10:
                Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")
                ' FileShare.ReadWrite lets the file open while another process still holds it for
                ' writing.
                Dim fs As New System.IO.FileStream(
                        path, System.IO.FileMode.Open,
                        System.IO.FileAccess.Read, System.IO.FileShare.ReadWrite)
                Using reader As New System.IO.StreamReader(fs, enc)
                Dim fi As System.IO.FileInfo = New System.IO.FileInfo(path)
                Dim BufferSize0 As Long
                ' On the first read with CheckBox1 on, text is gathered in 10,000,000-char pieces
                ' across up to 10,001 builders; otherwise pieces are 1,000,000,000 chars with 101
                ' builders, so smaller files take the single ReadToEnd path.
                If kread = 0 And CheckBox1.Checked Then
                    BufferSize0 = 10000000
                Else
                    BufferSize0 = 1000000000
                End If

                Dim sz As Integer = 1000000000 / BufferSize0 * 100
                ' Files over 4,294,967,295 bytes are not read; the reader is closed and the method
                ' returns with arr unchanged.
                If fi.Length > 4294967295L Then
                    reader.Close()
                    Exit Sub
                End If

                '' When file size is larger than BufferSize0
                If (fi.Length > BufferSize0) Then
                    ' fi.Length counts bytes while the buffer counts chars. Each read appends to
                    ' builder ncntr, recomputed as Int(k / BufferSize0) after k adds the current
                    ' builder's length.
                    Dim buf(0 To BufferSize0) As Char
                    Dim sb(0 To sz) As System.Text.StringBuilder
                    For i As Integer = 0 To sb.Length - 1
                        sb(i) = New System.Text.StringBuilder()
                    Next

                    Dim ncntr As Long = 0
                    Dim k As Long = 0
                    Dim byteSize As Integer = reader.Read(buf, 0, buf.Length)
                    sb(ncntr).Append(buf, 0, byteSize)

                    Do While byteSize > 0
                        k = k + sb(ncntr).Length
                        ncntr = Int(k / BufferSize0)

                        byteSize = reader.Read(buf, 0, buf.Length)
                        sb(ncntr).Append(buf, 0, byteSize)
                    Loop
                    Dim ii As Long
                    ii = 0
                    ReDim arr(0 To 5000000)
                    ReDim arr1(0 To 5000000)
                    Dim arrs As String = ""
                    ' Split each builder on CRLF or LF. Its last piece may be a line cut at the
                    ' builder boundary, so it is carried in arrs and prefixed to the next
                    ' builder's first piece, or replaces that piece when it ends in CR or LF.
                    ' After trimming arr to ii + 1 slots, the final carried piece becomes the last
                    ' element.
                    For k = 0 To ncntr
                        arr1 = System.Text.RegularExpressions.Regex.Split(
                        sb(k).ToString, "\r\n|\n")
                        If Not arrs = "" Then
                            If (arrs.EndsWith(ChrW(10)) Or arrs.EndsWith(ChrW(13))) Then  '' Chr(10)=LF or Chr(13)=CR
                                arr1(0) = arrs
                            Else
                                arr1(0) = arrs & arr1(0)
                            End If
                        End If
                        For j As Integer = 0 To arr1.Length - 2
                            arr(ii) = arr1(j)
                            ii = ii + 1
                        Next
                        arrs = arr1(arr1.Length - 1)
                    Next
                    ReDim Preserve arr(0 To ii)
                    arr(ii) = arrs

                Else
                    '' file size is smaller than BufferSize0
                    arr = System.Text.RegularExpressions.Regex.Split(
                     reader.ReadToEnd(), "\r\n|\n")
                End If
                reader.Close()
                End Using

                nl = 0
                nrr(0) = 0
                Dim ki As Long = 1
                Do While (nl < arr.Length - 2)
                    Dim brr() As String = arr(nl).Trim().Split(" "c)
                    ' ListBox1 is refilled with each header's non-empty tokens and keeps those of
                    ' the last line examined.
                    ListBox1.Items.Clear()
                    Dim mi As Long = 0
                    For Each tmp As String In brr
                        tmp = tmp.Trim()
                        If Not tmp = "" Then
                            ListBox1.Items.Add(tmp)
                            mi = mi + 1
                        End If
                    Next tmp
                    If mi <= 1 Then
                        Exit Do
                    End If
                    nrr(ki) = nl
                    ' A second token that CInt cannot convert throws, which ends Read through its
                    ' Catch.
                    nl += CInt(ListBox1.Items.Item(1)) + 1
                    ki = ki + 1
                Loop

                nrr(ki) = nl

                ' A line trimming to "c", either second to last (as when the file ends with a line
                ' break and the last piece is empty) or last, marks the data complete: kread
                ' becomes 1, so later reads use the large chunk, and mcnt takes the count ki.
                If arr.Length >= 2 Then
                    If (arr(arr.Length - 2).Trim() = "c") Then          ''    "c    c" or "c"
                        kread = 1
                        mcnt = ki
                    ElseIf (arr(arr.Length - 1) <> "" AndAlso arr(arr.Length - 1).Trim() = "c") Then
                        kread = 1
                        mcnt = ki
                    End If
                End If

                ' An empty file splits into one empty string, so the loop sleeps and reads again
                ' until content appears.
                If arr.Length > 1 Then
                    Exit Do

                End If
                System.Threading.Thread.Sleep(ts0)
            Loop

        Catch ex As Exception
            kskp = 1
            ncnt = Math.Max(ncnt0, 1)
        End Try
    End Sub                    'Public Sub Read()

    ''' <summary>
    ''' Same parsing as Read but for path1 into arr1, nrr1 and mcnt1: the whole file is read at
    ''' once, there is no retry, kread is not touched, and exceptions are dropped without setting
    ''' any flag.
    ''' </summary>
    Public Sub Read1()
        Try
            Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")
            Dim fs As New System.IO.FileStream(
            path1, System.IO.FileMode.Open,
            System.IO.FileAccess.Read, System.IO.FileShare.ReadWrite)

            Dim fi As System.IO.FileInfo = New System.IO.FileInfo(path1)
            Dim reader As New System.IO.StreamReader(fs, enc)
            ' A file over 4 GB shows msg_c6 as a warning and returns with arr1 unchanged.
            If fi.Length > 4294967295L Then   '4GB
                MessageBox.Show(CStr(msg_c6), "Caution", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                reader.Close()
                Exit Sub
            End If
            arr1 = System.Text.RegularExpressions.Regex.Split(
                               reader.ReadToEnd(), "\r\n|\n")

            reader.Close()
            nl = 0
            nrr1(0) = 0
            Dim ki As Long = 1
            Do While (nl < arr1.Length - 2)
                Dim brr() As String = arr1(nl).Trim().Split(" "c)
                ListBox1.Items.Clear()
                Dim mi As Long = 0
                For Each tmp As String In brr
                    tmp = tmp.Trim()
                    If Not tmp = "" Then
                        ListBox1.Items.Add(tmp)
                        mi = mi + 1
                    End If
                Next tmp
                If mi <= 1 Then
                    Exit Do
                End If
                nrr1(ki) = nl
                nl += CInt(ListBox1.Items.Item(1)) + 1
                ki = ki + 1
            Loop

            nrr1(ki) = nl

            If arr1.Length >= 2 Then
                If (arr1(arr1.Length - 2).Trim() = "c") Then          ''    "c    c" or "c"
                    mcnt1 = ki
                ElseIf (arr1(arr1.Length - 1) <> "" AndAlso arr1(arr1.Length - 1).Trim() = "c") Then
                    mcnt1 = ki
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub CheckBox4_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles CheckBox4.DragEnter

    End Sub

    ''' <summary>
    ''' Acts only while CheckBox6a is checked: a right press sets the indeterminate state, and other
    ''' presses turn an indeterminate box into Checked. CheckBox5b and CheckBox5c below apply the
    ''' same rule under CheckBox6b and CheckBox6c.
    ''' </summary>
    Private Sub CheckBox5a_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox5a.MouseDown
        If (CheckBox6a.Checked) Then
            If e.Button = System.Windows.Forms.MouseButtons.Right Then
                CheckBox5a.CheckState = System.Windows.Forms.CheckState.Indeterminate
            Else
                Select Case CheckBox5a.CheckState
                    Case System.Windows.Forms.CheckState.Unchecked
                        CheckBox5a.CheckState = System.Windows.Forms.CheckState.Unchecked
                    Case Else
                        CheckBox5a.CheckState = System.Windows.Forms.CheckState.Checked
                End Select
            End If
        End If
    End Sub

    Private Sub CheckBox5b_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox5b.MouseDown
        If (CheckBox6b.Checked) Then
            If e.Button = System.Windows.Forms.MouseButtons.Right Then
                CheckBox5b.CheckState = System.Windows.Forms.CheckState.Indeterminate
            Else
                Select Case CheckBox5b.CheckState
                    Case System.Windows.Forms.CheckState.Unchecked
                        CheckBox5b.CheckState = System.Windows.Forms.CheckState.Unchecked
                    Case Else
                        CheckBox5b.CheckState = System.Windows.Forms.CheckState.Checked
                End Select

            End If

        End If
    End Sub

    Private Sub CheckBox5c_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox5c.MouseDown
        If (CheckBox6c.Checked) Then
            If e.Button = System.Windows.Forms.MouseButtons.Right Then
                CheckBox5c.CheckState = System.Windows.Forms.CheckState.Indeterminate
            Else
                Select Case CheckBox5c.CheckState
                    Case System.Windows.Forms.CheckState.Unchecked
                        CheckBox5c.CheckState = System.Windows.Forms.CheckState.Unchecked
                    Case Else
                        CheckBox5c.CheckState = System.Windows.Forms.CheckState.Checked
                End Select
            End If
        End If
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' MyBase.Dispose runs in Finally so the base form is released even if disposing components
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
