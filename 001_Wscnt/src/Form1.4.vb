' Event handlers for a form with three picture views (A, B, C) and six text-file slots. Buttons
' 1a–1c and 3a–3c load a slot's file into TextBox3 and enlarge the form so TextBox3 covers
' Panel_P. Paired text boxes and scroll bars keep each other in step, and two of the sliders are
' held in order so the lower one stays below the upper. A pink label (Color.FromArgb(255, 192,
' 192)) marks the active view, and the copy and print handlers read that colour to pick which
' PictureBox to use. On exit the form hands the path of a settings file beside the executable to
' Wpth, then disposes all three images and closes.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each array has an upper bound of 10000, so it holds 10001 Integer elements, indices 0
    ''' through 10000.
    ''' </summary>
    Dim nrr(10000), nrr1(10000) As Integer
    ''' <summary>
    ''' New on a Rectangle structure gives the empty rectangle at the origin with zero width and
    ''' height.
    ''' </summary>
    Dim drawRect, drawFinalRect As New Rectangle

    ''' <summary>
    ''' Passes the path first, then disposes the images, then closes, so Wpth runs while the form
    ''' and its controls still exist.
    ''' </summary>
    Private Sub Button_exit_Click(sender As Object, e As EventArgs) Handles Button_exit.Click
        Dim n1 As Integer
        Dim wpath, fpath As String
        ' Searches backwards for the last separator to get the program's folder. For "C:\a\b.exe"
        ' the backslash is at position 5, so fpath becomes "C:\a\wscnt.pth". If the path has no
        ' separator, fpath stays Nothing.
        wpath = System.Reflection.Assembly.GetExecutingAssembly().Location
        n1 = Len(wpath)
        For i = 1 To n1 - 1
            If Mid(wpath, n1 - i, 1) = IO.Path.DirectorySeparatorChar Then
                fpath = Mid(wpath, 1, n1 - i - 1) + "\wscnt.pth"
                Exit For
            End If
        Next
        ' fpath is Nothing here when wpath held no separator.
        Wpth(fpath)

        ' Each image is disposed and then set to Nothing, so the box never holds a reference to a
        ' disposed image while the form closes.
        If PictureBoxA.Image IsNot Nothing Then
            PictureBoxA.Image.Dispose()
            PictureBoxA.Image = Nothing
        End If
        If PictureBoxB.Image IsNot Nothing Then
            PictureBoxB.Image.Dispose()
            PictureBoxB.Image = Nothing
        End If
        If PictureBoxC.Image IsNot Nothing Then
            PictureBoxC.Image.Dispose()
            PictureBoxC.Image = Nothing
        End If

        Me.Close()

    End Sub


    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        '  Add any initialization after the InitializeComponent() call.
        Label1a.BackColor = Color.FromArgb(255, 192, 192)
        TextBox1a.BackColor = Color.FromName("lemonChiffon")
        ' Label1a is pink from the start, so view A counts as active for copy and print until
        ' another label is set pink.
        RadioButton_a.Checked = True
        CheckBox1a.Checked = True
        CheckBox1c.Checked = True
        CheckBox1d.Checked = True
        CheckBox1e.Checked = True
        CheckBox3.Checked = True
        CheckBox4xa.Checked = False
        CheckBox4ya.Checked = False
        CheckBox4xb.Checked = False
        CheckBox4yb.Checked = False
        CheckBox4xc.Checked = False
        CheckBox4yc.Checked = False
        RadioButton6.Checked = True
        ' Gives the form its starting height; Button1a–Button3c later resize it to 1200 by 820.
        Me.Height = 820
    End Sub

    ''' <summary>
    ''' Loads the file named in TextBox1a into TextBox3 and marks view A as active. Button1b_Click
    ''' and Button1c_Click do the same for TextBox1b and TextBox1c.
    ''' </summary>
    Private Sub Button1a_Click(sender As Object, e As EventArgs) Handles Button1a.Click

        Button3.Text = "u"

        ' Sets the form to 1200 by 820, so Panel_P becomes 1200 − 400 = 800 wide and 820 − 20 =
        ' 800 high, and TextBox3 becomes 785 by 785.
        frmw = 1180
        frmh = 800
        Me.Width = frmw + 20
        Me.Height = frmh + 20
        Panel_P.Width = Me.Width - 400
        Panel_P.Height = Me.Height - 20
        TextBox3.Width = Panel_P.Width - 15
        TextBox3.Height = Panel_P.Height - 15

        Dim tsfile As String = TextBox1a.Text
        ' Label1a turns pink even when the file is missing. Labels b and c keep their colour, and
        ' the copy and print handlers test a, then b, then c, so the first pink label in that
        ' order wins.
        Label1a.BackColor = Color.FromArgb(255, 192, 192)
        ' Only when the file exists is its name box highlighted and the other five set to white; a
        ' missing file leaves the highlight where it was.
        If System.IO.File.Exists(tsfile) Then
            TextBox1a.BackColor = Color.FromName("lemonChiffon")
            TextBox1b.BackColor = Color.FromName("White")
            TextBox1c.BackColor = Color.FromName("White")
            TextBox6a.BackColor = Color.FromName("White")
            TextBox6b.BackColor = Color.FromName("White")
            TextBox6c.BackColor = Color.FromName("White")
            Dim fs0 As New System.IO.StreamReader(tsfile)
            Try
                ' Open the text file with a stream reader and display in TextBox3
                Dim tfi As FileInfo = New FileInfo(tsfile)
                ' Length is in bytes. Past this size only the first 2000 lines are shown, each
                ' followed by vbCrLf.
                If tfi.Length > 4294967295 Then  ' Number great than max characters
                    MessageBox.Show(msg_c7, "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Dim ch_all As String = ""
                    For ccc = 1 To 2000
                        ch_all = ch_all + fs0.ReadLine + vbCrLf
                    Next
                    TextBox3.Text = ch_all
                Else
                    TextBox3.Text = fs0.ReadToEnd
                End If
            Catch ex2 As System.OutOfMemoryException
                MessageBox.Show(msg_c7, "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' The StreamReader keeps its own buffer of characters already read. Seeking the
                ' base stream alone would leave those stale characters in place, so
                ' DiscardBufferedData is needed for ReadLine to restart at the first line.
                fs0.BaseStream.Seek(0, SeekOrigin.Begin)
                fs0.DiscardBufferedData()
                Dim ch_all As String = ""
                For ccc = 1 To 2000
                    ch_all = ch_all + fs0.ReadLine + vbCrLf
                Next
                TextBox3.Text = ch_all
            End Try
            fs0.Close()
        Else
            ' A missing file clears TextBox3 instead of leaving the previous file's text.
            TextBox3.Text = ""
        End If
        ' Raises TextBox3 over the other controls in the panel, and Button3 above it so the button
        ' stays clickable.
        TextBox3.BringToFront()
        Button3.BringToFront()
    End Sub

    ''' <summary>
    ''' Same steps as Button1a_Click, using TextBox1b and marking view B as active through Label1b.
    ''' </summary>
    Private Sub Button1b_Click(sender As Object, e As EventArgs) Handles Button1b.Click

        Button3.Text = "u"

        frmw = 1180
        frmh = 800
        Me.Width = frmw + 20
        Me.Height = frmh + 20
        Panel_P.Width = Me.Width - 400
        Panel_P.Height = Me.Height - 20
        TextBox3.Width = Panel_P.Width - 15
        TextBox3.Height = Panel_P.Height - 15

        Dim tsfile As String = TextBox1b.Text
        Label1b.BackColor = Color.FromArgb(255, 192, 192)
        If System.IO.File.Exists(tsfile) Then
            TextBox1a.BackColor = Color.FromName("White")
            TextBox1b.BackColor = Color.FromName("lemonChiffon")
            TextBox1c.BackColor = Color.FromName("White")
            TextBox6a.BackColor = Color.FromName("White")
            TextBox6b.BackColor = Color.FromName("White")
            TextBox6c.BackColor = Color.FromName("White")
            Dim fs0 As New System.IO.StreamReader(tsfile)
            Try
                ' Open the text file with a stream reader and display in TextBox3
                Dim tfi As FileInfo = New FileInfo(tsfile)
                If tfi.Length > 4294967295 Then  ' Number great than max characters
                    MessageBox.Show(msg_c7, "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Dim ch_all As String = ""
                    For ccc = 1 To 2000
                        ch_all = ch_all + fs0.ReadLine + vbCrLf
                    Next
                    TextBox3.Text = ch_all
                Else
                    TextBox3.Text = fs0.ReadToEnd
                End If
            Catch ex2 As System.OutOfMemoryException
                MessageBox.Show(msg_c7, "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                fs0.BaseStream.Seek(0, SeekOrigin.Begin)
                fs0.DiscardBufferedData()
                Dim ch_all As String = ""
                For ccc = 1 To 2000
                    ch_all = ch_all + fs0.ReadLine + vbCrLf
                Next
                TextBox3.Text = ch_all
            End Try
            fs0.Close()
        Else
            TextBox3.Text = ""
        End If
        TextBox3.BringToFront()
        Button3.BringToFront()
    End Sub

    ''' <summary>
    ''' Same steps as Button1a_Click, using TextBox1c and marking view C as active through Label1c.
    ''' </summary>
    Private Sub Button1c_Click(sender As Object, e As EventArgs) Handles Button1c.Click

        Button3.Text = "u"

        frmw = 1180
        frmh = 800
        Me.Width = frmw + 20
        Me.Height = frmh + 20
        Panel_P.Width = Me.Width - 400
        Panel_P.Height = Me.Height - 20
        TextBox3.Width = Panel_P.Width - 15
        TextBox3.Height = Panel_P.Height - 15

        Dim tsfile As String = TextBox1c.Text
        Label1c.BackColor = Color.FromArgb(255, 192, 192)
        If System.IO.File.Exists(tsfile) Then
            TextBox1a.BackColor = Color.FromName("White")
            TextBox1b.BackColor = Color.FromName("White")
            TextBox1c.BackColor = Color.FromName("lemonChiffon")
            TextBox6a.BackColor = Color.FromName("White")
            TextBox6b.BackColor = Color.FromName("White")
            TextBox6c.BackColor = Color.FromName("White")
            Dim fs0 As New System.IO.StreamReader(tsfile)
            Try
                ' Open the text file with a stream reader and display in TextBox3
                Dim tfi As FileInfo = New FileInfo(tsfile)
                If tfi.Length > 4294967295 Then  ' Number great than max characters
                    MessageBox.Show(msg_c7, "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Dim ch_all As String = ""
                    For ccc = 1 To 2000
                        ch_all = ch_all + fs0.ReadLine + vbCrLf
                    Next
                    TextBox3.Text = ch_all
                Else
                    TextBox3.Text = fs0.ReadToEnd
                End If
            Catch ex2 As System.OutOfMemoryException
                MessageBox.Show(msg_c7, "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                fs0.BaseStream.Seek(0, SeekOrigin.Begin)
                fs0.DiscardBufferedData()
                Dim ch_all As String = ""
                For ccc = 1 To 2000
                    ch_all = ch_all + fs0.ReadLine + vbCrLf
                Next
                TextBox3.Text = ch_all
            End Try
            fs0.Close()
        Else
            TextBox3.Text = ""
        End If
        TextBox3.BringToFront()
        Button3.BringToFront()
    End Sub

    ''' <summary>
    ''' Loads the file named in TextBox6a the same way as Button1a_Click. It touches no label, so
    ''' the active view for copy and print does not change.
    ''' </summary>
    Private Sub Button3a_Click(sender As Object, e As EventArgs) Handles Button3a.Click

        Button3.Text = "u"

        frmw = 1180
        frmh = 800
        Me.Width = frmw + 20
        Me.Height = frmh + 20
        Panel_P.Width = Me.Width - 400
        Panel_P.Height = Me.Height - 20
        TextBox3.Width = Panel_P.Width - 15
        TextBox3.Height = Panel_P.Height - 15

        ' Only the highlight of the six name boxes changes here; no Label colour is set.
        Dim tsfile As String = TextBox6a.Text
        If System.IO.File.Exists(tsfile) Then
            TextBox1a.BackColor = Color.FromName("White")
            TextBox1b.BackColor = Color.FromName("White")
            TextBox1c.BackColor = Color.FromName("White")
            TextBox6a.BackColor = Color.FromName("lemonChiffon")
            TextBox6b.BackColor = Color.FromName("White")
            TextBox6c.BackColor = Color.FromName("White")
            Dim fs0 As New System.IO.StreamReader(tsfile)
            Try
                ' Open the text file with a stream reader and display in TextBox3
                Dim tfi As FileInfo = New FileInfo(tsfile)
                If tfi.Length > 4294967295 Then  ' Number great than max characters
                    MessageBox.Show(msg_c7, "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Dim ch_all As String = ""
                    For ccc = 1 To 2000
                        ch_all = ch_all + fs0.ReadLine + vbCrLf
                    Next
                    TextBox3.Text = ch_all
                Else
                    TextBox3.Text = fs0.ReadToEnd
                End If
            Catch ex2 As System.OutOfMemoryException
                MessageBox.Show(msg_c7, "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                fs0.BaseStream.Seek(0, SeekOrigin.Begin)
                fs0.DiscardBufferedData()
                Dim ch_all As String = ""
                For ccc = 1 To 2000
                    ch_all = ch_all + fs0.ReadLine + vbCrLf
                Next
                TextBox3.Text = ch_all
            End Try
            fs0.Close()
        Else
            TextBox3.Text = ""
        End If
        TextBox3.BringToFront()
        Button3.BringToFront()
    End Sub

    ''' <summary>
    ''' Same steps as Button3a_Click, using TextBox6b.
    ''' </summary>
    Private Sub Button3b_Click(sender As Object, e As EventArgs) Handles Button3b.Click

        Button3.Text = "u"

        frmw = 1180
        frmh = 800
        Me.Width = frmw + 20
        Me.Height = frmh + 20
        Panel_P.Width = Me.Width - 400
        Panel_P.Height = Me.Height - 20
        TextBox3.Width = Panel_P.Width - 15
        TextBox3.Height = Panel_P.Height - 15

        Dim tsfile As String = TextBox6b.Text
        If System.IO.File.Exists(tsfile) Then
            TextBox1a.BackColor = Color.FromName("White")
            TextBox1b.BackColor = Color.FromName("White")
            TextBox1c.BackColor = Color.FromName("White")
            TextBox6a.BackColor = Color.FromName("White")
            TextBox6b.BackColor = Color.FromName("lemonChiffon")
            TextBox6c.BackColor = Color.FromName("White")
            Dim fs0 As New System.IO.StreamReader(tsfile)
            Try
                ' Open the text file with a stream reader and display in TextBox3
                Dim tfi As FileInfo = New FileInfo(tsfile)
                If tfi.Length > 4294967295 Then  ' Number great than max characters
                    MessageBox.Show(msg_c7, "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Dim ch_all As String = ""
                    For ccc = 1 To 2000
                        ch_all = ch_all + fs0.ReadLine + vbCrLf
                    Next
                    TextBox3.Text = ch_all
                Else
                    TextBox3.Text = fs0.ReadToEnd
                End If
            Catch ex2 As System.OutOfMemoryException
                MessageBox.Show(msg_c7, "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                fs0.BaseStream.Seek(0, SeekOrigin.Begin)
                fs0.DiscardBufferedData()
                Dim ch_all As String = ""
                For ccc = 1 To 2000
                    ch_all = ch_all + fs0.ReadLine + vbCrLf
                Next
                TextBox3.Text = ch_all
            End Try
            fs0.Close()
        Else
            TextBox3.Text = ""
        End If
        TextBox3.BringToFront()
        Button3.BringToFront()
    End Sub

    ''' <summary>
    ''' Same steps as Button3a_Click, using TextBox6c.
    ''' </summary>
    Private Sub Button3c_Click(sender As Object, e As EventArgs) Handles Button3c.Click

        Button3.Text = "u"

        frmw = 1180
        frmh = 800
        Me.Width = frmw + 20
        Me.Height = frmh + 20
        Panel_P.Width = Me.Width - 400
        Panel_P.Height = Me.Height - 20
        TextBox3.Width = Panel_P.Width - 15
        TextBox3.Height = Panel_P.Height - 15

        Dim tsfile As String = TextBox6c.Text
        If System.IO.File.Exists(tsfile) Then
            TextBox1a.BackColor = Color.FromName("White")
            TextBox1b.BackColor = Color.FromName("White")
            TextBox1c.BackColor = Color.FromName("White")
            TextBox6a.BackColor = Color.FromName("White")
            TextBox6b.BackColor = Color.FromName("White")
            TextBox6c.BackColor = Color.FromName("lemonChiffon")
            Dim fs0 As New System.IO.StreamReader(tsfile)
            Try
                ' Open the text file with a stream reader and display in TextBox3
                Dim tfi As FileInfo = New FileInfo(tsfile)
                If tfi.Length > 4294967295 Then  ' Number great than max characters
                    MessageBox.Show(msg_c7, "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Dim ch_all As String = ""
                    For ccc = 1 To 2000
                        ch_all = ch_all + fs0.ReadLine + vbCrLf
                    Next
                    TextBox3.Text = ch_all
                Else
                    TextBox3.Text = fs0.ReadToEnd
                End If
            Catch ex2 As System.OutOfMemoryException
                MessageBox.Show(msg_c7, "Caution", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                fs0.BaseStream.Seek(0, SeekOrigin.Begin)
                fs0.DiscardBufferedData()
                Dim ch_all As String = ""
                For ccc = 1 To 2000
                    ch_all = ch_all + fs0.ReadLine + vbCrLf
                Next
                TextBox3.Text = ch_all
            End Try
            fs0.Close()
        Else
            TextBox3.Text = ""
        End If
        TextBox3.BringToFront()
        Button3.BringToFront()
    End Sub

    Private Sub Textbox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' The slider moves only when the box holds a whole number inside the slider's range.
        Dim v As Integer
        If Integer.TryParse(TextBox1.Text, v) AndAlso v >= HScrollBar1.Minimum AndAlso v <= HScrollBar1.Maximum Then HScrollBar1.Value = v
    End Sub

    ''' <summary>
    ''' Setting the text to 0 raises Textbox1_b_TextChanged, which moves HScrollBar1b to 0 if 0 is
    ''' within its range.
    ''' </summary>
    Private Sub TextBox1_b_DoubleClick(sender As Object, e As EventArgs) Handles TextBox1_b.DoubleClick
        TextBox1_b.Text = 0
    End Sub
    ''' <summary>
    ''' Keeps HScrollBar1b in step with the typed number. Out-of-range or non-numeric text leaves
    ''' the slider where it is but still refreshes the display below.
    ''' </summary>
    Private Sub Textbox1_b_TextChanged(sender As Object, e As EventArgs) Handles TextBox1_b.TextChanged
        Dim v As Integer
        If Integer.TryParse(TextBox1_b.Text, v) AndAlso v >= HScrollBar1b.Minimum AndAlso v <= HScrollBar1b.Maximum Then HScrollBar1b.Value = v
        ' Shows fmin1 and not the typed number, in scientific form: 1500 appears as "1.500e+03".
        TextBox2_b.Text = Format(fmin1, "0.000e+00")
        ' Turns Button_draw pink, the same colour the labels use, once the lower bound has
        ' changed.
        Button_draw.BackColor = Color.FromArgb(255, 192, 192)
        TextBox2_b.Refresh()
    End Sub

    ''' <summary>
    ''' Setting the text to 100 raises Textbox1_a_TextChanged, which moves HScrollBar1a only if 100
    ''' is within its range.
    ''' </summary>
    Private Sub Textbox1_a_DoubleClick(sender As Object, e As EventArgs) Handles TextBox1_a.DoubleClick
        TextBox1_a.Text = 100
    End Sub
    Private Sub Textbox1_a_TextChanged(sender As Object, e As EventArgs) Handles TextBox1_a.TextChanged
        Dim v As Integer
        If Integer.TryParse(TextBox1_a.Text, v) AndAlso v >= HScrollBar1a.Minimum AndAlso v <= HScrollBar1a.Maximum Then HScrollBar1a.Value = v
        TextBox2_a.Text = Format(fmax1, "0.000e+00")
        Button_draw.BackColor = Color.FromArgb(255, 192, 192)
        TextBox2_a.Refresh()
    End Sub

    ''' <summary>
    ''' Writing the value raises Textbox1_TextChanged, which sets the slider to the same value, so
    ''' the round trip stops there.
    ''' </summary>
    Private Sub HScrollBar1_Scroll(sender As Object, e As ScrollEventArgs) Handles HScrollBar1.Scroll
        TextBox1.Text = HScrollBar1.Value
    End Sub
    ''' <summary>
    ''' Keeps HScrollBar1b strictly below HScrollBar1a. Assigning Value in code raises no Scroll
    ''' event, so the two handlers do not call each other.
    ''' </summary>
    Private Sub HScrollBar1b_Scroll(sender As Object, e As ScrollEventArgs) Handles HScrollBar1b.Scroll
        ' With HScrollBar1a at 40 and HScrollBar1b dragged to 40, HScrollBar1a moves to 41. Only
        ' the slider moves; TextBox1_a keeps its text.
        If HScrollBar1b.Value >= HScrollBar1a.Value Then
            HScrollBar1a.Value = HScrollBar1b.Value + 1
        End If
        TextBox1_b.Text = HScrollBar1b.Value
    End Sub

    Private Sub HScrollBar1a_Scroll(sender As Object, e As ScrollEventArgs) Handles HScrollBar1a.Scroll
        ' With HScrollBar1b at 40 and HScrollBar1a dragged to 40, HScrollBar1b drops to 39. At the
        ' bottom, Math.Max keeps it at Minimum, so the two can meet there: with a minimum of 0 and
        ' a dragged to 0, both read 0.
        If HScrollBar1a.Value <= HScrollBar1b.Value Then
            HScrollBar1b.Value = Math.Max(HScrollBar1a.Value - 1, HScrollBar1b.Minimum)
        End If
        TextBox1_a.Text = HScrollBar1a.Value
    End Sub

    ''' <summary>
    ''' Copies the active view's image to the clipboard, or a crop of it when both TextBoxP3 (width)
    ''' and TextBoxP4 (height) are non-zero. TextBoxP1 and TextBoxP2 give the crop's top-left
    ''' corner.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        'Copy active bitmap (or a portion of it) to clipboard
        Dim PNGBitmap, PNGBitmap1 As Bitmap
        Dim X, Y, W, H As Integer
        PNGBitmap = Nothing
        PNGBitmap1 = Nothing
        'below is to avoid crazy messages
        On Error Resume Next
        ' Under On Error Resume Next a failing statement is skipped: text that cannot convert to
        ' Integer leaves that value at 0, and with W or H at 0 the whole image is copied.
        X = TextBoxP1.Text
        Y = TextBoxP2.Text
        W = TextBoxP3.Text
        H = TextBoxP4.Text

        ' The source is picked by the pink label, tested in the order A, B, C. An empty picture
        ' box leaves both bitmaps Nothing.
        If Label1a.BackColor = Color.FromArgb(255, 192, 192) Then
            If PictureBoxA.Image IsNot Nothing Then
                PNGBitmap = PictureBoxA.Image
                PNGBitmap1 = PictureBoxA.Image
            End If
        ElseIf Label1b.BackColor = Color.FromArgb(255, 192, 192) Then
            If PictureBoxB.Image IsNot Nothing Then
                PNGBitmap = PictureBoxB.Image
                PNGBitmap1 = PictureBoxB.Image
            End If
        ElseIf Label1c.BackColor = Color.FromArgb(255, 192, 192) Then
            If PictureBoxC.Image IsNot Nothing Then
                PNGBitmap = PictureBoxC.Image
                PNGBitmap1 = PictureBoxC.Image
            End If
        End If
        ' Uses And and not AndAlso, so both sides are evaluated; a crop needs both sizes non-zero.
        If W <> 0 And H <> 0 Then
            Dim portion As New Rectangle(X, Y, W, H)
            ' Bitmap.Clone throws when the rectangle is not inside the image, and it is skipped
            ' when PNGBitmap is Nothing. Either way PNGBitmap1 keeps its earlier value, which is
            ' the full image or Nothing.
            PNGBitmap1 = PNGBitmap.Clone(portion, PNGBitmap.PixelFormat)
        End If

        If PNGBitmap1 IsNot Nothing Then
            ' Passing True keeps the bitmap on the clipboard after the program exits.
            Clipboard.SetDataObject(PNGBitmap1, True)
        End If
    End Sub

    ''' <summary>
    ''' Setting TopMost and clearing it at once brings the window to the front without keeping it
    ''' above other windows. Form1_MouseClick, Form1_MouseDown and Panel3_Click repeat the same
    ''' three steps.
    ''' </summary>
    Private Sub Form1_Click(sender As Object, e As EventArgs) Handles Me.Click
        TopMost = True
        Me.Show()
        TopMost = False
    End Sub

    ''' <summary>
    ''' Shared, so it needs no form instance; its signature matches handlers for
    ''' AppDomain.UnhandledException, whose ExceptionObject is typed Object and is cast to Exception
    ''' here.
    ''' </summary>
    Private Shared Sub Application_UnhandledException(sender As Object, e As UnhandledExceptionEventArgs)
        Dim oEx As Exception = DirectCast(e.ExceptionObject, Exception)
        If oEx Is Nothing Then Return
        On Error Resume Next
    End Sub

    Private Sub Form1_MouseClick(sender As Object, e As MouseEventArgs) Handles Me.MouseClick
        TopMost = True
        Me.Show()
        TopMost = False
    End Sub

    Private Sub Form1_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        TopMost = True
        Me.Show()
        TopMost = False
    End Sub

    Private Sub Panel3_Click(sender As Object, e As EventArgs) Handles Panel3.Click
        TopMost = True
        Me.Show()
        TopMost = False
    End Sub

    ''' <summary>
    ''' Print raises PrintDocument1.PrintPage for each page. The handler below leaves HasMorePages
    ''' False, so the job is a single page.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click

        PrintDocument1.Print()

    End Sub

    Private Sub TextBox7a_TextChanged(sender As Object, e As EventArgs) Handles TextBox7a.TextChanged
        ' An empty or non-numeric TextBox4a is not carried on, as in TextBox4_TextChanged.
        If Not IsNumeric(TextBox4a.Text) Then Exit Sub
        ' Checked copies TextBox4a unchanged into this box and into ncnt1, so an edit typed here
        ' is replaced at once. Indeterminate adds one. Unchecked leaves both the box and ncnt1 as
        ' they are.
        If CheckBox5a.CheckState = CheckState.Checked Then
            TextBox7a.Text = TextBox4a.Text
            ncnt1 = TextBox4a.Text
        ElseIf CheckBox5a.CheckState = CheckState.Indeterminate Then
            ' CInt rounds halves to even: TextBox4a "2.5" gives the text "3.5" and ncnt1 = 4.
            ' Assigning the text raises this handler once more, but the value it computes is the
            ' same, so nothing changes and it stops.
            TextBox7a.Text = CStr(CDbl(TextBox4a.Text) + 1)
            ncnt1 = CInt(CDbl(TextBox4a.Text) + 1)
        End If
    End Sub

    ''' <summary>
    ''' Same rules as TextBox7a_TextChanged, using TextBox4b and CheckBox5b. It writes the same
    ''' ncnt1, so whichever of the three boxes changes last sets ncnt1.
    ''' </summary>
    Private Sub TextBox7b_TextChanged(sender As Object, e As EventArgs) Handles TextBox7b.TextChanged
        If Not IsNumeric(TextBox4b.Text) Then Exit Sub
        If CheckBox5b.CheckState = CheckState.Checked Then
            TextBox7b.Text = TextBox4b.Text
            ncnt1 = TextBox4b.Text
        ElseIf CheckBox5b.CheckState = CheckState.Indeterminate Then
            TextBox7b.Text = CStr(CDbl(TextBox4b.Text) + 1)
            ncnt1 = CInt(CDbl(TextBox4b.Text) + 1)
        End If
    End Sub

    ''' <summary>
    ''' Same rules as TextBox7a_TextChanged, using TextBox4c and CheckBox5c, and it also writes
    ''' ncnt1.
    ''' </summary>
    Private Sub TextBox7c_TextChanged(sender As Object, e As EventArgs) Handles TextBox7c.TextChanged
        If Not IsNumeric(TextBox4c.Text) Then Exit Sub
        If CheckBox5c.CheckState = CheckState.Checked Then
            TextBox7c.Text = TextBox4c.Text
            ncnt1 = TextBox4c.Text
        ElseIf CheckBox5c.CheckState = CheckState.Indeterminate Then
            TextBox7c.Text = CStr(CDbl(TextBox4c.Text) + 1)
            ncnt1 = CInt(CDbl(TextBox4c.Text) + 1)
        End If
    End Sub

    Private Sub TextBox4a_TextChanged(sender As Object, e As EventArgs) Handles TextBox4a.TextChanged
        ' TextBox4a is copied forward only while it holds a number and CheckBox6a is checked.
        ' The copy fires TextBox7a_TextChanged, and that handler then sets ncnt1.
        If Not IsNumeric(TextBox4a.Text) Then Exit Sub
        If CheckBox6a.Checked Then
            If CheckBox5a.CheckState = CheckState.Checked Then
                TextBox7a.Text = TextBox4a.Text
            ElseIf CheckBox5a.CheckState = CheckState.Indeterminate Then
                ' With CheckBox5a indeterminate, TextBox4a "5" puts "6" into TextBox7a; unchecked,
                ' TextBox7a is not touched.
                TextBox7a.Text = CStr(CDbl(TextBox4a.Text) + 1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws the active view's image, picked by the pink label in the order A, B, C, with its
    ''' top-left corner at (50, 100) on the page. Nothing is printed when that box has no image.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage_1(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim Wimage, Himage As Integer
        If Label1a.BackColor = Color.FromArgb(255, 192, 192) Then
            If PictureBoxA.Image IsNot Nothing Then
                Wimage = PictureBoxA.Width
                Himage = PictureBoxA.Height
                ' The image is scaled to the picture box's width and height rather than the
                ' image's own pixel size.
                e.Graphics.DrawImage(PictureBoxA.Image, 50, 100, Wimage, Himage)
            End If
        ElseIf Label1b.BackColor = Color.FromArgb(255, 192, 192) Then
            If PictureBoxB.Image IsNot Nothing Then
                Wimage = PictureBoxB.Width
                Himage = PictureBoxB.Height
                e.Graphics.DrawImage(PictureBoxB.Image, 50, 100, Wimage, Himage)
            End If
        ElseIf Label1c.BackColor = Color.FromArgb(255, 192, 192) Then
            If PictureBoxC.Image IsNot Nothing Then
                Wimage = PictureBoxC.Width
                Himage = PictureBoxC.Height
                e.Graphics.DrawImage(PictureBoxC.Image, 50, 100, Wimage, Himage)
            End If
        End If

    End Sub

End Class
