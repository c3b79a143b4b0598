' Keeps one of the xz and yz plane radio buttons usable, loads a saved wsf*.dat settings file into
' this form's and Form1's controls, and shows help entries in Form7. Transfer_Click reads the file
' as fixed pairs of lines and copies tokens into controls by position. It then tests Form1's A2
' and A1 values and disables the plane whose value rounds to zero, along with the controls tied to
' that plane. Those Enabled changes raise the EnabledChanged handlers, which enable and check the
' other plane. Each double-click handler hides Form7, Form9 and Form10, reshows Form7 beside this
' form with a picture and a message, sets kfrm to 2 and calls Scl7 before sizing Form7.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports System.Diagnostics.Eventing
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.VisualStyles
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Drawing.Drawing2D
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When one plane's radio button becomes disabled, the other is enabled and checked, so one
    ''' plane always stays selectable. A dialog that disables the whole form leaves the plane.
    ''' </summary>
    Private Sub RadioButton_xz_EnabledChanged(sender As Object, e As EventArgs) Handles RadioButton_xz.EnabledChanged
        If RadioButton_xz.Enabled = False And Me.Enabled Then
            RadioButton_yz.Enabled = True
            RadioButton_yz.Checked = True
        End If
        Dim aa As Boolean
        Dim bb As Boolean
        aa = RadioButton_xz.Enabled
        bb = RadioButton_yz.Enabled
        aa = aa And bb
    End Sub
    ''' <summary>
    ''' Mirror of RadioButton_xz_EnabledChanged with the planes swapped; Transfer_Click relies on
    ''' the pair so that disabling either plane also makes the other one enabled and checked.
    ''' </summary>
    Private Sub RadioButton_yz_EnabledChanged(sender As Object, e As EventArgs) Handles RadioButton_yz.EnabledChanged
        If RadioButton_yz.Enabled = False And Me.Enabled Then
            RadioButton_xz.Enabled = True
            RadioButton_xz.Checked = True
        End If
        Dim aa As Boolean
        Dim bb As Boolean
        aa = RadioButton_xz.Enabled
        bb = RadioButton_yz.Enabled
        aa = aa And bb
    End Sub

    ''' <summary>
    ''' Loads a wsf*.dat file picked by the user into the form, or resets list selections if the
    ''' dialog is cancelled, then enables or disables each plane and its controls from Form1's A1
    ''' and A2 values.
    ''' </summary>
    Private Sub Transfer_Click(sender As Object, e As EventArgs) Handles Transfer.Click
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        Dim strtmp As String
        Dim strarray As String()
        Dim setarray(100) As String
        Dim ii As Integer
        Dim str_height_yz As String
        Dim str_height_xz As String
        Dim temp As Single
        Dim aa As DialogResult

        ' From here on, any statement that throws is skipped and the next one runs, so a bad
        ' token, a missing line or a failed conversion leaves that control unchanged instead of
        ' aborting the load.
        On Error Resume Next
        With OpenFileDialog1
            ' The dialog title follows Form1.RadioButton_E: English when it is checked, otherwise
            ' the Japanese title.
            If Form1.RadioButton_E.Checked = True Then
                .Title = "File selection"
            Else
                .Title = "ファイルの選択"
            End If
            .CheckFileExists = True
            .RestoreDirectory = True
            ' Only files whose names start with wsf and end in .dat are listed, and
            ' CheckFileExists rejects typed names that do not exist.
            .Filter = "File pattern (wsf*.dat)|wsf*.dat"
            .FileName = ""
        End With
        aa = OpenFileDialog1.ShowDialog()
        If aa = DialogResult.OK Then

            tpth = OpenFileDialog1.FileName
            ' FileShare.ReadWrite lets the file be opened even while another process holds it open
            ' for writing; the text is decoded as Shift_JIS.
            Dim cfm2 As New System.IO.FileStream(tpth, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.ReadWrite)
            Dim enc2 As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")
            Dim sr2 As New System.IO.StreamReader(cfm2, enc2)

            ' The first two lines are skipped and the third holds the general G settings.
            strtmp = sr2.ReadLine
            strtmp = sr2.ReadLine
            strtmp = sr2.ReadLine
            ' Split on single spaces yields empty strings wherever spaces repeat; the loop drops
            ' them and packs the real tokens into setarray from index 1. setarray is not cleared
            ' between lines, so slots past a line's token count keep values from earlier lines.
            strarray = Split(strtmp, " ")
            ii = 1
            For Each tmp As String In strarray
                If tmp <> "" Then
                    setarray(ii) = tmp
                    ii += 1
                End If
            Next
            ' Strings are converted implicitly to SelectedIndex and numeric text, so token order
            ' in the file must match this mapping exactly.
            ListBox_G1.SelectedIndex = setarray(1)
            NumericUpDown_G2.Text = setarray(2)
            NumericUpDown_G3.Text = setarray(3)
            ' The fourth token packs two one-digit indexes: for "12", G4 gets index 1 and G5 gets
            ' index 2.
            ListBox_G4.SelectedIndex = setarray(4).Substring(0, 1)
            ListBox_G5.SelectedIndex = setarray(4).Substring(1, 1)
            TextBox_G6.Text = setarray(5)
            ListBox_G7.SelectedIndex = setarray(6)
            NumericUpDown_G8.Text = setarray(7)
            ListBox_G9.SelectedIndex = setarray(8)

            ' Every later block has the same shape: one line is skipped and the next line holds
            ' that block's values.
            strtmp = sr2.ReadLine
            strtmp = sr2.ReadLine
            strarray = Split(strtmp, " ")
            ii = 1
            For Each tmp As String In strarray
                If tmp <> "" Then
                    setarray(ii) = tmp
                    ii += 1
                End If
            Next

            ListBox_L1.SelectedIndex = setarray(1).Trim
            TextBox_L2.Text = setarray(2).Trim
            ListBox_L3.SelectedIndex = setarray(3).Trim
            ListBox_L4.SelectedIndex = setarray(4).Trim
            TextBox_L5.Text = setarray(5).Trim
            ' Setting Text on a ListBox selects the item whose text matches the token, unlike L1,
            ' L3 and L4, which are set by index.
            ListBox_L6.Text = setarray(6).Trim
            ListBox_L7.Text = setarray(7).Trim

            strtmp = sr2.ReadLine
            strtmp = sr2.ReadLine
            strarray = Split(strtmp, " ")
            ii = 1
            For Each tmp As String In strarray
                If tmp <> "" Then
                    setarray(ii) = tmp
                    ii += 1
                End If
            Next

            ' A token of "0" clears the checkbox, and any other token checks it.
            If setarray(1).Trim = "0" Then
                CheckBox_SC0.Checked = False
            Else
                CheckBox_SC0.Checked = True
            End If
            NumericUpDown_SC1.Text = setarray(2).Trim
            NumericUpDown_SC2.Text = setarray(3).Trim
            NumericUpDown_SC3.Text = setarray(4).Trim

            strtmp = sr2.ReadLine
            strtmp = sr2.ReadLine
            strarray = Split(strtmp, " ")
            ii = 1
            For Each tmp As String In strarray
                If tmp <> "" Then
                    setarray(ii) = tmp
                    ii += 1
                End If
            Next

            ' This line carries two groups: tokens 1 to 4 belong to the F controls and tokens 5 to
            ' 8 to the SP controls.
            If setarray(1).Trim = "0" Then
                CheckBox_F.Checked = False
            Else
                CheckBox_F.Checked = True
            End If
            NumericUpDown_F1.Text = setarray(2).Trim
            TextBox_F2.Text = setarray(3).Trim
            TextBox_F3.Text = setarray(4).Trim

            If setarray(5).Trim = "0" Then
                CheckBox_SP0.Checked = False
            Else
                CheckBox_SP0.Checked = True
            End If
            NumericUpDown_SP1.Text = setarray(6).Trim
            TextBox_SP2.Text = setarray(7).Trim
            ' An empty SP2 falls back to TextBox_I1's current text. I1 is loaded only further
            ' down, so the fallback uses whatever I1 held before this load.
            If TextBox_SP2.Text = "" Then
                TextBox_SP2.Text = TextBox_I1.Text
            End If
            TextBox_SP3.Text = setarray(8).Trim
            ' An empty SP3 falls back to SP2, which by now holds either its own token or the I1
            ' fallback.
            If TextBox_SP3.Text = "" Then
                TextBox_SP3.Text = TextBox_SP2.Text
            End If

            strtmp = sr2.ReadLine
            strtmp = sr2.ReadLine
            strarray = Split(strtmp, " ")
            ii = 1
            For Each tmp As String In strarray
                If tmp <> "" Then
                    setarray(ii) = tmp
                    ii += 1
                End If
            Next
            ' This block's values go into Form1 rather than this form; the plane tests below read
            ' A1 and A2 back from Form1.
            Form1.TextBox_A1.Text = setarray(1).Trim
            Form1.TextBox_A2.Text = setarray(2).Trim
            Form1.TextBox_A3.Text = setarray(3).Trim
            Form1.TextBox_A4.Text = setarray(4).Trim
            strtmp = sr2.ReadLine
            strtmp = sr2.ReadLine
            strarray = Split(strtmp, " ")
            ii = 1
            For Each tmp As String In strarray
                If tmp <> "" Then
                    setarray(ii) = tmp
                    ii += 1
                End If
            Next
            TextBox_I1.Text = setarray(1).Trim
            TextBox_I2.Text = setarray(2).Trim
            TextBox_I3.Text = setarray(3).Trim
            TextBox_I4.Text = setarray(4).Trim

            strtmp = sr2.ReadLine
            strtmp = sr2.ReadLine
            strarray = Split(strtmp, " ")
            ii = 1
            For Each tmp As String In strarray
                If tmp <> "" Then
                    setarray(ii) = tmp
                    ii += 1
                End If
            Next
            ' Six tokens here; I5, I7 and I9 belong to the xz plane and I6, I8 and Ia to the yz
            ' plane in the enable logic below.
            TextBox_I5.Text = setarray(1).Trim
            TextBox_I6.Text = setarray(2).Trim
            TextBox_I7.Text = setarray(3).Trim
            TextBox_I8.Text = setarray(4).Trim
            TextBox_I9.Text = setarray(5).Trim
            TextBox_Ia.Text = setarray(6).Trim

            strtmp = sr2.ReadLine
            strtmp = sr2.ReadLine
            strarray = Split(strtmp, " ")
            ii = 1
            For Each tmp As String In strarray
                If tmp <> "" Then
                    setarray(ii) = tmp
                    ii += 1
                End If
            Next
            ' S3 and S4 are also on Form1 and are enabled or disabled per plane below.
            Form1.TextBox_S1.Text = setarray(1).Trim
            Form1.TextBox_S2.Text = setarray(2).Trim
            Form1.TextBox_S3.Text = setarray(3).Trim
            Form1.TextBox_S4.Text = setarray(4).Trim

            ' Disposing the reader also closes the FileStream it wraps.
            sr2.Dispose()

        Else

            ' On cancel, only the list selections are reset to defaults: index 0 everywhere except
            ' L7, which gets index 1. Text and numeric fields keep their current values.
            ListBox_G1.SelectedIndex = 0
            ListBox_G4.SelectedIndex = 0
            ListBox_G5.SelectedIndex = 0
            ListBox_G7.SelectedIndex = 0
            ListBox_G9.SelectedIndex = 0
            ListBox_L1.SelectedIndex = 0
            ListBox_L3.SelectedIndex = 0
            ListBox_L4.SelectedIndex = 0
            ListBox_L6.SelectedIndex = 0
            ListBox_L7.SelectedIndex = 1
        End If

        ' Both planes are enabled first, so that setting Enabled to False below is a real change
        ' and raises EnabledChanged.
        RadioButton_yz.Enabled = True
        RadioButton_yz.Checked = True
        RadioButton_xz.Enabled = True
        RadioButton_xz.Checked = True

        ' A2 decides the yz plane. Formatting with "##0.0###" keeps at most four decimals, so
        ' "0.00001" becomes "0.0", parses back to 0 and counts as zero, while "2.5" stays nonzero.
        strtmp = Form1.TextBox_A2.Text
        temp = CType(strtmp, Single)
        str_height_yz = temp.ToString("##0.0###").Trim
        If Single.Parse(str_height_yz) = 0.0 Then
            ' With the yz value at zero, the yz button and every control tied to that plane are
            ' disabled, and xz becomes the active plane.
            RadioButton_yz.Enabled = False
            RadioButton_yz.Checked = False
            RadioButton_xz.Enabled = True
            RadioButton_xz.Checked = True
            Form1.TextBox_S4.Enabled = False
            TextBox_I6.Enabled = False
            TextBox_I8.Enabled = False
            TextBox_Ia.Enabled = False
            NumericUpDown_Ic.Enabled = False
            ListBox_G5.Enabled = False
            NumericUpDown_SC2.Enabled = False
        Else
            RadioButton_yz.Enabled = True
            RadioButton_yz.Checked = True
            Form1.TextBox_S4.Enabled = True
            TextBox_I6.Enabled = True
            TextBox_I8.Enabled = True
            TextBox_Ia.Enabled = True
            NumericUpDown_Ic.Enabled = True
            ListBox_G5.Enabled = True
            NumericUpDown_SC2.Enabled = True
        End If
        ' A1 decides the xz plane with the same rounding. This block runs after the yz block, so
        ' when both values are zero its settings win: yz ends enabled and checked, while the yz
        ' controls disabled above stay disabled.
        strtmp = Form1.TextBox_A1.Text
        temp = CType(strtmp, Single)
        str_height_xz = temp.ToString("##0.0###").Trim
        If Single.Parse(str_height_xz) = 0.0 Then
            RadioButton_xz.Enabled = False
            RadioButton_xz.Checked = False
            RadioButton_yz.Enabled = True
            RadioButton_yz.Checked = True
            Form1.TextBox_S3.Enabled = False
            TextBox_I5.Enabled = False
            TextBox_I7.Enabled = False
            TextBox_I9.Enabled = False
            NumericUpDown_Ib.Enabled = False
            ListBox_G4.Enabled = False
            NumericUpDown_SC1.Enabled = False
        Else
            RadioButton_xz.Enabled = True
            RadioButton_xz.Checked = True
            Form1.TextBox_S3.Enabled = True
            TextBox_I5.Enabled = True
            TextBox_I7.Enabled = True
            TextBox_I9.Enabled = True
            NumericUpDown_Ib.Enabled = True
            ListBox_G4.Enabled = True
            NumericUpDown_SC1.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Shows the help entry for L2 in Form7: picture 2_e06.png and message msg2_e06.
    ''' </summary>
    Private Sub TextBox_L2_doubleclick(sender As Object, e As EventArgs) Handles TextBox_L2.DoubleClick
        Dim file_path As String

        ' All three help windows are hidden first, so only Form7 is visible afterwards.
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        ' Form7 is placed 305 pixels to the right of this form's top-left corner, level with its
        ' top. The Location assignment does the positioning even though Show has already run.
        Form7.Location = Me.Location + New Size(305, 0)
        ' The picture path is built from the process's current directory, not from the
        ' executable's folder.
        file_path = CurDir + "\picture\" + "2_e06.png"
        If System.IO.File.Exists(file_path) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            ' The new image is assigned before the old one is disposed, so the PictureBox never
            ' holds a disposed image.
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(file_path)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            ' A second stream reads the image only for its size, and the box height keeps the
            ' picture's aspect ratio at the box's width: width 280 with an 800×400 image gives 280
            ' × 400 / 800 = 140.
            Using fs As New IO.FileStream(file_path, IO.FileMode.Open, IO.FileAccess.Read), img = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
            End Using
        Else
            ' When the picture file is missing, the box collapses to zero height and the window
            ' shows only the text.
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg2_e06
        ' kfrm is set to 2 before Scl7 runs, and the text is already in place by then.
        kfrm = 2
        Scl7()
        ' Form7's height is the text box plus the picture plus 42 pixels. It is computed after
        ' Scl7, so it uses any sizes Scl7 changed.
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' Same sequence as the L2 handler, with picture 2_e09.png and message msg2_e09.
    ''' </summary>
    Private Sub TextBox_L5_doubleclick(sender As Object, e As EventArgs) Handles TextBox_L5.DoubleClick
        Dim file_path As String
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Size(305, 0)
        file_path = CurDir + "\picture\" + "2_e09.png"
        If System.IO.File.Exists(file_path) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(file_path)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New IO.FileStream(file_path, IO.FileMode.Open, IO.FileAccess.Read), img = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg2_e09
        kfrm = 2
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' Same sequence as the L2 handler, with picture 2_i01.png and message msg2_i01.
    ''' </summary>
    Private Sub TextBox_I1_doubleclick(sender As Object, e As EventArgs) Handles TextBox_I1.DoubleClick
        Dim file_path As String

        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Size(305, 0)
        file_path = CurDir + "\picture\" + "2_i01.png"
        If System.IO.File.Exists(file_path) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(file_path)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New IO.FileStream(file_path, IO.FileMode.Open, IO.FileAccess.Read), img = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg2_i01
        kfrm = 2
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' Shows help for I2; the picture and message depend on the L4 list selection.
    ''' </summary>
    Private Sub TextBox_I2_doubleclick(sender As Object, e As EventArgs) Handles TextBox_I2.DoubleClick
        Dim file_path As String

        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Size(305, 0)
        file_path = ""
        ' L4 index 0, 1 or 2 selects variant a, b or c. For any other index no path is set, so the
        ' picture height becomes 0 and TextBox1 keeps whatever text it already had.
        If ListBox_L4.SelectedIndex = 0 Then
            file_path = CurDir + "\picture\" + "2_i02a.png"
            Form7.TextBox1.Text = msg2_i02a
        ElseIf ListBox_L4.SelectedIndex = 1 Then
            file_path = CurDir + "\picture\" + "2_i02b.png"
            Form7.TextBox1.Text = msg2_i02b
        ElseIf ListBox_L4.SelectedIndex = 2 Then
            file_path = CurDir + "\picture\" + "2_i02c.png"
            Form7.TextBox1.Text = msg2_i02c
        End If
        kfrm = 2
        ' In this handler the text is set before the image, unlike the fixed-picture handlers;
        ' Scl7 still runs after both.
        If System.IO.File.Exists(file_path) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(file_path)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New IO.FileStream(file_path, IO.FileMode.Open, IO.FileAccess.Read), img = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' Same L4-driven choice as the I2 handler, with the 2_i03 pictures and msg2_i03 messages.
    ''' </summary>
    Private Sub TextBox_I3_doubleclick(sender As Object, e As EventArgs) Handles TextBox_I3.DoubleClick
        Dim file_path As String
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Size(305, 0)
        file_path = ""
        ' Index 0, 1 or 2 picks variant a, b or c; any other index leaves no picture and the old
        ' text.
        If ListBox_L4.SelectedIndex = 0 Then
            file_path = CurDir + "\picture\" + "2_i03a.png"
            Form7.TextBox1.Text = msg2_i03a
        ElseIf ListBox_L4.SelectedIndex = 1 Then
            file_path = CurDir + "\picture\" + "2_i03b.png"
            Form7.TextBox1.Text = msg2_i03b
        ElseIf ListBox_L4.SelectedIndex = 2 Then
            file_path = CurDir + "\picture\" + "2_i03c.png"
            Form7.TextBox1.Text = msg2_i03c
        End If
        kfrm = 2
        If System.IO.File.Exists(file_path) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(file_path)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New IO.FileStream(file_path, IO.FileMode.Open, IO.FileAccess.Read), img = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' Same L4-driven choice as the I2 handler, with the 2_i04 pictures and msg2_i04 messages.
    ''' </summary>
    Private Sub TextBox_I4_doubleclick(sender As Object, e As EventArgs) Handles TextBox_I4.DoubleClick
        Dim file_path As String
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Size(305, 0)
        file_path = ""
        ' Index 0, 1 or 2 picks variant a, b or c; any other index leaves no picture and the old
        ' text.
        If ListBox_L4.SelectedIndex = 0 Then
            file_path = CurDir + "\picture\" + "2_i04a.png"
            Form7.TextBox1.Text = msg2_i04a
        ElseIf ListBox_L4.SelectedIndex = 1 Then
            file_path = CurDir + "\picture\" + "2_i04b.png"
            Form7.TextBox1.Text = msg2_i04b
        ElseIf ListBox_L4.SelectedIndex = 2 Then
            file_path = CurDir + "\picture\" + "2_i04c.png"
            Form7.TextBox1.Text = msg2_i04c
        End If
        kfrm = 2
        If System.IO.File.Exists(file_path) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(file_path)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New IO.FileStream(file_path, IO.FileMode.Open, IO.FileAccess.Read), img = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' Fixed-picture help for I5, an xz-plane field that Transfer_Click disables when A1 rounds to
    ''' zero; it uses 2_i05.png and msg2_i05.
    ''' </summary>
    Private Sub TextBox_I5_doubleclick(sender As Object, e As EventArgs) Handles TextBox_I5.DoubleClick
        Dim file_path As String
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Size(305, 0)
        file_path = CurDir + "\picture\" + "2_i05.png"
        If System.IO.File.Exists(file_path) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(file_path)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            ' The height again follows the image's aspect ratio at PictureBox1's width.
            Using fs As New IO.FileStream(file_path, IO.FileMode.Open, IO.FileAccess.Read), img = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg2_i05
        kfrm = 2
        Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

    ''' <summary>
    ''' Fixed-picture help for I6, a yz-plane field that Transfer_Click disables when A2 rounds to
    ''' zero; it uses 2_i06.png and msg2_i06.
    ''' </summary>
    Private Sub TextBox_I6_doubleclick(sender As Object, e As EventArgs) Handles TextBox_I6.DoubleClick
        Dim file_path As String
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Size(305, 0)
        file_path = CurDir + "\picture\" + "2_i06.png"
        If System.IO.File.Exists(file_path) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = System.Drawing.Image.FromFile(file_path)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            ' The height again follows the image's aspect ratio at PictureBox1's width.
            Using fs As New IO.FileStream(file_path, IO.FileMode.Open, IO.FileAccess.Read), img = Image.FromStream(fs)
                Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg2_i06
        kfrm = 2
        Scl7()
        ' The final height again sums the text box, the picture and the fixed 42-pixel margin.
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub

End Class
