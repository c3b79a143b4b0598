Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form loads, before its window is first shown, and sets up every control
    ''' from three sources in turn: the command line, the settings file wscnt.pth and the launch
    ''' mode in st(2). The order carries meaning. The fixed names for usb "0" are written after the
    ''' restore, so they win over stored names. The mode branches run last, so their paths, axis
    ''' texts and flags replace restored ones; moving the settings read below the branches would
    ''' undo each mode.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' wrect is filled by GetWindowRect for each companion window in screen coordinates, the
        ' same space Me.Location uses for a top-level form. It is declared once for the whole
        ' method, so in the wsf, wsr and wsb branches the second lookup writes into the same
        ' structure that the first one used.
        Dim wrect As RECT
        ' From here on any statement that raises an error is skipped and the next one runs. A
        ' missing file, a failed conversion or an absent companion window never stops the load;
        ' the control or variable involved keeps its earlier value.
        On Error Resume Next
        ' kp1 counts characters back from the end of the startup path, and kp2 walks st(1) to
        ' st(5) when they are reset. bsti receives the 0 to 3 value derived from st(4); each mode
        ' branch writes it into the four axis NumericUpDown boxes of the a and b sets.
        Dim kp1, kp2, kp6, bsti As Integer
        ' C first takes each command-line argument during the copy into st, and later, in the mode
        ' branches, each window title passed to FindWindow.
        Dim C As String
        ' K is the write position in st during the copy and is not read afterwards; it ends one
        ' past the last slot written, for example at 4 when the program path and two arguments are
        ' given.
        Dim K As Integer
        ' hnd is the handle FindWindow returns, 0 when no top-level window carries the exact
        ' title. GetWindowRect is called with it either way, and the 0,0 test that follows is what
        ' tells the two cases apart.
        Dim hnd As Integer
        ' fso is a Scripting.FileSystemObject created through COM and used late-bound, so its
        ' members are looked up only when the call runs. It is needed only to read the settings
        ' file's size; if the COM class cannot be created, the error is skipped and fso stays
        ' Nothing.
        Dim fso = CreateObject("Scripting.FileSystemObject")
        ' cmds holds the program path followed by each argument as the command line split them,
        ' with surrounding quotes removed, so a quoted argument containing spaces arrives as one
        ' entry.
        Dim cmds() As String = System.Environment.GetCommandLineArgs()
        Dim folder As String
        ' frs is opened on wscnt.pth with shared read-write access and then wrapped by srd; it is
        ' closed when srd is disposed, not on its own.
        Dim frs As IO.FileStream
        ' srd serves two files in turn. For sup.txt it is closed before that file is deleted; for
        ' wscnt.pth it is rebuilt on frs with an explicit encoding and disposed after the last
        ' line.
        Dim srd As IO.StreamReader
        ' fncp is the full settings path, built from CurDir with a backslash. Unlike the relative
        ' sup.txt and sup.exe, it does not depend on the working directory, so starting the
        ' program from another folder still finds the settings.
        Dim fncp As String
        Dim bf1 As String
        ' klng is taken once before the scan; every Mid position in the loop counts back from it.
        Dim klng As Integer


        '---Folder

        CurDir = System.Windows.Forms.Application.StartupPath

        ' Fcap becomes the last folder name of the startup path and is used below to build the
        ' companion window titles. For "C:\a\run1" (length 9) the scan finds "\" at position 5
        ' when kp1 is 4, and Mid(CurDir, 6, 4) gives "run1" ("/" on Linux). The last character is
        ' never examined. With no separator before it, Fcap keeps its previous value.
        klng = Len(CurDir)
        ' The loop runs at most klng - 1 times; for a one-character path it does not run at all,
        ' and Fcap keeps its previous value.
        For kp1 = 1 To klng - 1
            ' Positions klng - 1 down to 1 are tested, one per pass, so the separator nearest the
            ' end is found first. The test uses the platform separator, while the window titles
            ' further down are always built with a literal backslash before Fcap.
            If Mid(CurDir, klng - kp1, 1) = IO.Path.DirectorySeparatorChar Then
                Fcap = Mid(CurDir, klng - kp1 + 1, kp1)
                ' Leaving at the first hit keeps only the last folder name: for "C:\work\a\run1"
                ' the hit is at position 10 when kp1 is 4, giving "run1" rather than "a\run1".
                Exit For
            End If
        Next

        '---command line

        ReDim st(5)
        ' st(0) is unused. st(1) to st(5) start as "0", which below always means "argument not
        ' given".
        For kp2 = 1 To 5
            st(kp2) = "0"
        Next
        kg = 0
        K = 1
        ' GetCommandLineArgs puts the program path first. So st(1) is the executable, st(2) the
        ' mode and st(3) to st(5) the numeric arguments. A fifth argument would index st(6),
        ' outside the array, and On Error Resume Next drops it.
        For Each C In cmds
            ' Arguments are stored as given, with no trimming or case change. Because "0" marks a
            ' missing argument, an argument that is literally 0 cannot be told apart from one that
            ' was left out; a mode of "0", for example, runs no branch and kills no process.
            st(K) = C
            K = K + 1
        Next

        ' Numeric arguments are normalised to number text, whole numbers except the tick step st(4).
        ' CInt rounds half to even, so "2.5" becomes "2" and "3.5" becomes "4". Text that does not
        ' convert leaves the raw argument in place.
        If st(3) = "0" Then
        Else
            ' For example "12" stays "12", while "0.4" rounds to 0 and becomes "0", which the m_xy
            ' branch then reads as no count given. A negative such as "-3" keeps its sign and
            ' would reach TextBox4 as -3.
            st(3) = CInt(st(3)).ToString("#0")
        End If

        If st(4) = "0" Then
        Else
            ' CSng and ToString both use the current culture. "0.10" becomes "0.1", and an
            ' explicit "0.0" becomes "0", which from here on counts as no step given, so the step
            ' boxes keep their restored values and bsti is 0.
            st(4) = CSng(st(4)).ToString()
        End If

        ' The raise happens after rounding: "0.5" rounds to 0 and becomes "1", and "-1" becomes
        ' "0", which the branches then treat as no value given, leaving NumericUpDown5 as
        ' restored.
        If st(5) = "0" Then
        Else
            ' st(5) is raised by one before use: an argument of 4 later puts 5 into
            ' NumericUpDown5.
            st(5) = (CInt(st(5)) + 1).ToString("#0")
        End If

        ' Only a launch with a mode argument ends the process that GetPreviousProcess returns. A
        ' plain start leaves it running.
        If st(2) <> "0" Then
            ' p is Nothing when GetPreviousProcess finds nothing; the test keeps Kill from being
            ' called on Nothing.
            Dim p As Process = GetPreviousProcess()
            If p IsNot Nothing Then
                ' Kill requests termination and returns without waiting for the process to exit,
                ' so Load continues while that process may still be shutting down.
                p.Kill()
            End If
        End If

        ' A reply left from an earlier run is removed first, so the check below can pass only on
        ' what sup.exe writes now. "sup.txt" and "sup.exe" are relative names resolved against the
        ' current working directory, which need not be the startup folder held in CurDir.
        If System.IO.File.Exists("sup.txt") Then
            System.IO.File.Delete("sup.txt")
        End If

        ' The check runs only when sup.exe is present in the working directory. Without it, usb is
        ' "0" with no message, the same outcome as a rejected reply.
        If System.IO.File.Exists("sup.exe") Then
            Dim p1 As New Process()

            p1.StartInfo.FileName = "sup.exe"
            ' sup.exe receives this fixed text as its only argument. The check further down
            ' expects the reply file to start with the same eleven characters, so the argument and
            ' the compared string must be changed together.
            p1.StartInfo.Arguments = "000.010.000"
            ' If Start fails, the error is skipped and the wait and read that follow have nothing
            ' to work on, so Load goes on to the message and sets usb to "0" without blocking.
            p1.Start()
            ' WaitForExit has no timeout, so Load blocks until sup.exe ends.
            p1.WaitForExit()

            ' sup.txt and wscnt.pth are both decoded as Shift-JIS. Non-ASCII text written in
            ' another encoding would be misread.
            srd = New IO.StreamReader("sup.txt", System.Text.Encoding.GetEncoding("shift_jis"))
            ' ReadToEnd returns the whole reply as one string; only its start is used below.
            Dim fsgtx = srd.ReadToEnd()
            ' Close must come before the delete further down. While the reader still has sup.txt
            ' open, File.Delete would raise a sharing error, which Resume Next would skip, leaving
            ' the old reply on disk for the next start.
            srd.Close()
            ' Only the first 11 characters are compared, so a trailing line break or extra text in
            ' sup.txt does not matter. If the file cannot be read, the text does not match, the
            ' message is shown and usb becomes "0".
            Dim fsgs = Mid(fsgtx, 1, 11)

            ' The text must match in all eleven positions; a leading space, a missing digit or a
            ' different separator in the reply gives the mismatch path.
            If fsgs = "000.010.000" Then
                ' usb "1" keeps the file names restored from wscnt.pth editable. usb "0" replaces
                ' them with fixed names and makes them read-only further down.
                usb = "1"
            Else
                ' The message box is modal: Load halts until the user closes it, and the form has
                ' not been shown yet at that point.
                MessageBox.Show(msg_c1, "Cnt", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                usb = "0"
            End If

            ' Deleted after reading so the next start cannot reuse the same reply.
            System.IO.File.Delete("sup.txt")
        Else
            ' usb is set on every path through this block, so no value from before the load
            ' survives: "1" only after a matching reply, "0" otherwise.
            usb = "0"
        End If

        kud = 0  '0 or 1

        ' vud0 and vud1 are captured before the settings file changes NumericUpDown1. Both
        ' therefore hold the designer value, not the restored one.
        vud0 = CSng(NumericUpDown1.Value)
        vud1 = CSng(NumericUpDown1.Value)
        ' ms0 is reset to 0 on each load; in this method only the wsf, wsr and wsb branches assign
        ' it again, and none of them sets it back to 0.
        ms0 = 0
        eps0 = 0.0001

        ' Both flags must be set before the worker is used. BackgroundWorker throws
        ' InvalidOperationException on CancelAsync or ReportProgress when the matching flag is
        ' False.
        BackgroundWorker1.WorkerSupportsCancellation = True
        BackgroundWorker1.WorkerReportsProgress = True

        ' This width pairs with the 415-pixel offset used to place the form against a companion
        ' window.
        Me.Width = 412

        ' An empty ContextMenu replaces the default edit menu, so right-clicking TextBox4 shows
        ' nothing.
        TextBox4.ContextMenu = New ContextMenu

        '---Setting

        TextBox_y = TextBox_ya
        TextBox_x = TextBox_xa

        ' RadioButton_E's True is only a default; the settings file may replace it.
        RadioButton_J.Checked = True
        RadioButton_E.Checked = True

        ' Tooltips close after 3000 ms, i.e. 3 s.
        ToolTip1.AutoPopDelay = 3000

        ' wscnt.pth in the startup folder is read strictly by position, one line per control.
        ' Adding, removing or reordering a read shifts every later value onto the wrong control,
        ' so this read order is the file's format.
        fncp = CurDir + "\" + "wscnt.pth"
        ' When wscnt.pth is missing, the whole restore is skipped and every control keeps its
        ' designer value; the later steps of Load, including the mode branches, still run.
        If System.IO.File.Exists(fncp) Then
            bf1 = fncp
            ' An empty file is skipped, leaving every control at its designer value. fso serves
            ' only this size check.
            If fso.GetFile(fncp).Size <> 0 Then
                ' bft holds each optional tail line on its own, so it can be tested for blank
                ' before it is converted and assigned.
                Dim bft = ""
                ' FileShare.ReadWrite lets the file open while another process holds it open for
                ' writing.
                frs = New IO.FileStream(fncp, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                Dim enc = System.Text.Encoding.GetEncoding("shift_jis")
                srd = New IO.StreamReader(frs, enc)
                ' The file is read as 74 lines in a fixed order: 53 lines from ComboBoxF through
                ' NumericUpDown3 that are assigned directly, then 21 lines from CheckBox3 to
                ' CheckBox5c that may be blank or absent.
                ComboBoxF.Text = srd.ReadLine()
                ' ComboBoxS, like ComboBoxF, keeps its stored text whatever mode is used, since no
                ' branch writes either box.
                ComboBoxS.Text = srd.ReadLine()
                ' Values are converted implicitly from text. A NumericUpDown raises when the value
                ' lies outside its Minimum..Maximum, and a check box needs text that converts to
                ' Boolean. Under On Error Resume Next such a line is skipped and the control keeps
                ' its current value, while reading goes on with the next line.
                NumericUpDown_L.Value = srd.ReadLine()
                NumericUpDown_N.Value = srd.ReadLine()
                NumericUpDown_N2.Value = srd.ReadLine()
                ' TextBox_wy and TextBox_wx, like the three NumericUpDown boxes read just before
                ' them, are written by no mode branch, so their stored values hold after every
                ' start.
                TextBox_wy.Text = srd.ReadLine()
                TextBox_wx.Text = srd.ReadLine()
                TextBox_a.Text = srd.ReadLine()
                TextBox_b.Text = srd.ReadLine()
                TextBox_c.Text = srd.ReadLine()
                TextBox_d.Text = srd.ReadLine()
                ' The a, b and c sets follow as three blocks of twelve lines in the same order:
                ' file name, dy, sy, the y NumericUpDown, CheckBox4y, ComboBox2, the y axis text,
                ' dx, sx, the x NumericUpDown, CheckBox4x and the x axis text. A field added to
                ' one block shifts every later block by one line.
                TextBox1a.Text = srd.ReadLine()
                TextBox_dya.Text = srd.ReadLine()
                ' TextBox_sya and TextBox_sxa, like their b and c counterparts, are written by no
                ' mode branch, so after any start they show what this file stored or their
                ' designer text.
                TextBox_sya.Text = srd.ReadLine()
                NumericUpDown_ya.Value = srd.ReadLine()
                ' A check box line must hold text that converts to Boolean: "True" or "False" in
                ' any letter case, or a number, where 0 reads as False and any other number as
                ' True. So "1" sets CheckBox4ya.
                CheckBox4ya.Checked = srd.ReadLine()
                ' ComboBox2a gets the stored text here, but every mode branch replaces it with
                ' "Rect", or with "Circl" in i_far, so the stored shape counts only for a start
                ' without a recognised mode.
                ComboBox2a.Text = srd.ReadLine()
                TextBox_ya.Text = srd.ReadLine()
                TextBox_dxa.Text = srd.ReadLine()
                TextBox_sxa.Text = srd.ReadLine()
                NumericUpDown_xa.Value = srd.ReadLine()
                CheckBox4xa.Checked = srd.ReadLine()
                TextBox_xa.Text = srd.ReadLine()
                ' Every mode branch replaces the b set's file name, axis texts, NumericUpDown
                ' boxes, CheckBox4 flags and shape, and its step boxes when a step is passed;
                ' TextBox_syb and TextBox_sxb are never replaced.
                TextBox1b.Text = srd.ReadLine()
                TextBox_dyb.Text = srd.ReadLine()
                TextBox_syb.Text = srd.ReadLine()
                NumericUpDown_yb.Value = srd.ReadLine()
                CheckBox4yb.Checked = srd.ReadLine()
                ComboBox2b.Text = srd.ReadLine()
                TextBox_yb.Text = srd.ReadLine()
                TextBox_dxb.Text = srd.ReadLine()
                TextBox_sxb.Text = srd.ReadLine()
                NumericUpDown_xb.Value = srd.ReadLine()
                CheckBox4xb.Checked = srd.ReadLine()
                TextBox_xb.Text = srd.ReadLine()
                ' No mode branch writes any of the twelve c-set fields, nor TextBox6c, CheckBox6c
                ' or CheckBox5c, so they always hold what this file stored or their designer
                ' values.
                TextBox1c.Text = srd.ReadLine()
                TextBox_dyc.Text = srd.ReadLine()
                TextBox_syc.Text = srd.ReadLine()
                NumericUpDown_yc.Value = srd.ReadLine()
                CheckBox4yc.Checked = srd.ReadLine()
                ComboBox2c.Text = srd.ReadLine()
                TextBox_yc.Text = srd.ReadLine()
                TextBox_dxc.Text = srd.ReadLine()
                TextBox_sxc.Text = srd.ReadLine()
                NumericUpDown_xc.Value = srd.ReadLine()
                CheckBox4xc.Checked = srd.ReadLine()
                TextBox_xc.Text = srd.ReadLine()
                ' TextBox6a to TextBox6c take one line each after the three blocks. TextBox6c
                ' keeps this value in every start, while most modes replace TextBox6a and
                ' TextBox6b.
                TextBox6a.Text = srd.ReadLine()
                TextBox6b.Text = srd.ReadLine()
                TextBox6c.Text = srd.ReadLine()
                ' Clamped so a stored 0 or negative count becomes 1.
                NumericUpDown5.Value = Math.Max(CInt(srd.ReadLine()), 1)
                ' TextBox1 accepts any text here; the correction afterwards looks only for empty
                ' and zero values.
                TextBox1.Text = srd.ReadLine()
                ' NumericUpDown3's restored value survives a start without a recognised mode; the
                ' wsf modes keep it only when it is above 2, and every other mode sets it to 1.
                NumericUpDown3.Value = srd.ReadLine()
                bft = srd.ReadLine()
                ' From here on each value may be blank. ReadLine returns Nothing past the end of
                ' the file, and VB treats Nothing = "" as True. A file with fewer lines still
                ' loads, and the trailing controls take the defaults in these branches.
                If bft = "" Then

                    ' The blank-line defaults of the optional lines differ: CheckBox3, CheckBox2,
                    ' CheckBox1a, CheckBox1c, CheckBox1d and CheckBox1e become set, while
                    ' CheckBox7, CheckBox1b and all six CheckBox5 and CheckBox6 boxes are cleared.
                    CheckBox3.Checked = True
                Else
                    ' A non-blank line must convert to Boolean. Text such as "yes" raises, the
                    ' assignment is skipped and CheckBox3 keeps its designer state, not the
                    ' blank-line default of True.
                    CheckBox3.Checked = bft
                End If
                bft = srd.ReadLine()
                If bft = "" Then

                    NumericUpDown2.Value = 7
                Else
                    ' A blank line gives 7. A stored value below 1 is raised to 1.
                    NumericUpDown2.Value = Math.Max(CInt(bft), 1)
                End If
                bft = srd.ReadLine()
                If bft = "" Then

                    CheckBox2.Checked = True
                Else
                    CheckBox2.Checked = bft
                End If
                bft = srd.ReadLine()
                If bft = "" Then

                    ' CheckBox7 is written by no mode branch, so after any start it shows the
                    ' stored state, or False for a blank line.
                    CheckBox7.Checked = False
                Else
                    CheckBox7.Checked = bft
                End If
                bft = srd.ReadLine()
                If bft = "" Then

                    ' A blank line gives 1. Unlike NumericUpDown2 and NumericUpDown5 the stored
                    ' value is not clamped, so a 0 or a negative passes through to the control,
                    ' which rejects it only if it lies below its Minimum.
                    NumericUpDown9.Value = 1
                Else
                    ' CInt rounds half to even, so a stored "1.5" loads as 2 and "2.5" also loads
                    ' as 2.
                    NumericUpDown9.Value = CInt(bft)
                End If
                bft = srd.ReadLine()
                If bft = "" Then

                    ' CheckBox1a to CheckBox1e take five consecutive lines. CheckBox1e's stored
                    ' value matters only for a start without a recognised mode, since every mode
                    ' branch sets it.
                    CheckBox1a.Checked = True
                Else
                    CheckBox1a.Checked = bft
                End If
                bft = srd.ReadLine()
                If bft = "" Then

                    CheckBox1b.Checked = False
                Else
                    CheckBox1b.Checked = bft
                End If
                bft = srd.ReadLine()
                If bft = "" Then

                    CheckBox1c.Checked = True
                Else
                    CheckBox1c.Checked = bft
                End If
                bft = srd.ReadLine()
                If bft = "" Then

                    CheckBox1d.Checked = True
                Else
                    CheckBox1d.Checked = bft
                End If
                bft = srd.ReadLine()
                If bft = "" Then

                    CheckBox1e.Checked = True
                Else
                    CheckBox1e.Checked = bft
                End If
                bft = srd.ReadLine()
                If bft = "" Then

                    ' TextBox_ax and TextBox_ay default to the text "1.0" when their line is
                    ' blank; any other text is copied as is, with no numeric check, and no mode
                    ' branch writes either box.
                    TextBox_ax.Text = "1.0"
                Else
                    TextBox_ax.Text = bft
                End If
                bft = srd.ReadLine()
                If bft = "" Then

                    TextBox_ay.Text = "1.0"
                Else
                    TextBox_ay.Text = bft
                End If
                bft = srd.ReadLine()

                If bft = "" Then

                    NumericUpDown1.Value = 100
                Else
                    ' A blank line gives 100. Anything below 10 is raised to 10, so a stored 4
                    ' loads as 10.
                    NumericUpDown1.Value = Math.Max(CInt(bft), 10)
                End If
                ' This line is read only to keep the position in the file. bft is overwritten by
                ' the next read, and CheckBox4 is cleared whatever the file holds.
                bft = srd.ReadLine()

                CheckBox4.Checked = False

                ' Unlike its neighbours, this line has no blank-line default.
                RadioButton_E.Checked = srd.ReadLine()

                ' The last six lines are the flags CheckBox6a, CheckBox6b, CheckBox6c, then
                ' CheckBox5a, CheckBox5b, CheckBox5c, each cleared by a blank line. Every mode
                ' branch overwrites the a and b ones, so after a start with a mode only CheckBox6c
                ' and CheckBox5c keep these values.
                bft = srd.ReadLine()
                If bft = "" Then

                    CheckBox6a.Checked = False
                Else
                    CheckBox6a.Checked = bft
                End If
                bft = srd.ReadLine()
                If bft = "" Then

                    CheckBox6b.Checked = False
                Else
                    CheckBox6b.Checked = bft
                End If
                bft = srd.ReadLine()
                If bft = "" Then

                    CheckBox6c.Checked = False
                Else
                    CheckBox6c.Checked = bft
                End If
                bft = srd.ReadLine()
                If bft = "" Then

                    CheckBox5a.Checked = False
                Else
                    CheckBox5a.Checked = bft
                End If
                bft = srd.ReadLine()
                If bft = "" Then

                    CheckBox5b.Checked = False
                Else
                    CheckBox5b.Checked = bft
                End If
                bft = srd.ReadLine()
                If bft = "" Then

                    CheckBox5c.Checked = False
                Else
                    CheckBox5c.Checked = bft
                End If

                ' Disposing the reader also closes frs.
                srd.Dispose()
            End If
        End If

        ' Label1a is coloured on every load. The three-argument FromArgb takes red, green and blue
        ' and sets alpha to 255, so the colour is fully opaque.
        Label1a.BackColor = Color.FromArgb(255, 192, 192)

        ' The six file-name boxes, TextBox1a to TextBox1c and TextBox6a to TextBox6c, get a white
        ' background after the restore on every load, whatever the designer set.
        TextBox1a.BackColor = Color.FromName("white")
        TextBox1b.BackColor = Color.FromName("white")
        TextBox1c.BackColor = Color.FromName("white")

        TextBox6a.BackColor = Color.FromName("white")
        TextBox6b.BackColor = Color.FromName("white")
        TextBox6c.BackColor = Color.FromName("white")

        ' A zero or empty value is replaced by 50.
        If TextBox1.Text = 0.0F Or TextBox1.Text = "" Then
            ' Or evaluates both sides, and the texts "0" and "0.0" both compare equal to 0.0F, so
            ' either is replaced; the Integer 50 is stored as the text "50".
            TextBox1.Text = 50
        End If
        ' DirListBox1 follows the folder of the saved file only when that file still exists.
        ' Otherwise it keeps its start folder.
        If TextBox1a.Text <> "" Then
            ' The existence test keeps DirListBox1 from being pointed at the folder of a file that
            ' is gone. It runs before the mode branches, so it follows the restored a file, not
            ' the path a mode writes into TextBox1a later.
            If File.Exists(TextBox1a.Text) Then
                Dim kt = IO.Path.GetDirectoryName(TextBox1a.Text)
                ' For "C:\data\i_xy.out", GetDirectoryName gives "C:\data", and that folder
                ' becomes DirListBox1's path.
                DirListBox1.Path = kt
            End If
        End If

        ' This runs after the settings file is read, so with usb "0" these fixed names win over
        ' any saved names.
        If usb = "0" Then
            ' These four names are fixed text; the a and c names contain a literal "?". No mode
            ' branch writes TextBox_a to TextBox_d, so the names set here last to the end of Load.
            TextBox_a.Text = "i_x?.out"
            TextBox_b.Text = "i_xz_t.out"
            TextBox_c.Text = "m_x?.out"
            TextBox_d.Text = "i_far.out"
            ' ReadOnly blocks editing by the user only; code can still assign Text later.
            TextBox_a.ReadOnly = True
            TextBox_b.ReadOnly = True
            TextBox_c.ReadOnly = True
            TextBox_d.ReadOnly = True
        End If

        ' RadioButton_a is selected on every start after the restore, and no mode branch changes
        ' it.
        RadioButton_a.Checked = True

        ' These are the positions kept when no mode branch below moves the form.
        lft0 = Me.Left
        ' top0 likewise holds the form's top edge before any mode moves it. Each mode branch
        ' overwrites both values with the companion's edges, even when no window was found and
        ' they become 0.
        top0 = Me.Top

        'st(4)
        If st(4) = "0" Or CSng(st(4)) >= 1.0 Then
            ' bsti grows by one for each tenfold drop of the step passed in st(4). "0" (not given)
            ' or 1 and above gives 0, from 0.1 gives 1, from 0.01 gives 2, and anything smaller,
            ' negatives included, gives 3.
            ' Every mode copies bsti into all four NumericUpDown_x?/_y? boxes.
            bsti = 0
        ElseIf CSng(st(4)) >= 0.1 Then
            ' For example, a step of 0.5 passes the 0.1 test and gives 1, 0.05 fails it but passes
            ' 0.01 and gives 2, and 2.5 takes the first branch and gives 0.
            bsti = 1
        ElseIf CSng(st(4)) >= 0.01 Then
            bsti = 2
        Else
            ' A step below 0.01, such as 0.005 or 0.0001, lands here, so the boxes show the same 3
            ' for both.
            bsti = 3
        End If

        ' st(2) picks one of the launch modes below. Each branch places the form against a
        ' companion window, fills the b set of fields, then the a set, then the drawing options.
        ' Any other value, including "0" from a plain start, runs no branch and keeps the restored
        ' settings and the designer start position.
        If st(2) = "wsf_xz" Then
            ' FindWindow matches only an exact title; Fcap "run1" gives "Wsf_ems / \run1 / Source
            ' setting". wrect starts zeroed, so a right and top of 0 are taken as "no window" and
            ' the form is centred.
            C = "Wsf_ems / \" & Fcap & " / Source setting"
            ' FindWindow with Nothing as the class name compares only the title, so any top-level
            ' window with this exact text is taken; if two windows share the title, one of them is
            ' returned.
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            ' lft0 now holds the companion's right edge rather than the form's own left edge
            ' stored before the branches, and top0 holds the companion's top edge.
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                ' A Manual start position makes the form open at the Location set below instead of
                ' a system-chosen or centred place.
                Me.StartPosition = FormStartPosition.Manual
                ' The form is 412 wide, so a left edge at right - 415 ends it 3 pixels inside the
                ' companion's right edge, top-aligned with it. For example, a right edge of 1200
                ' puts the form at x 785 to 1197.
                Me.Location = New Point(lft0 - 415, top0)
            End If
            ' The second title drops the " / Source setting" part: for Fcap "run1" it is "Wsf /
            ' \run1".
            C = "Wsf / \" & Fcap
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            ' rit1 and top1 are not local to this method, so the second window's right and top
            ' edges remain set after Load.
            rit1 = wrect.right
            top1 = wrect.top
            If rit1 = 0 And top1 = 0 Then
            Else
                ' ms0 becomes 1 when the second rectangle is not at 0,0. Otherwise it stays at the
                ' 0 set before the settings were read.
                ms0 = 1
            End If
            ' TextBox4 receives the number 1, stored as the text "1"; m_xy with a count is the
            ' only mode that writes another value.
            TextBox4.Text = 1
            ' CheckBox1 is set in both wsf and both wsb modes and cleared in both wsr modes and in
            ' sub.
            CheckBox1.Checked = True
            ' In the wsf modes a saved value of 2 or less is raised to 10 and larger saved values
            ' are kept. The other modes force 1.
            If NumericUpDown3.Value <= 2 Then  '20180122
                NumericUpDown3.Value = 10
            End If
            ' The b set's paths are built from CurDir, the startup folder, not from the working
            ' directory that sup.exe and sup.txt are looked up in.
            TextBox1b.Text = CurDir & "\i_xz.out"
            TextBox6b.Text = CurDir & "\m_xz.out"
            TextBox_xb.Text = "x-axis"
            TextBox_yb.Text = "z-axis"
            ' CheckBox5b is set exactly when the b file is an xy section, except in sub where it
            ' is cleared; CheckBox6b is set in every mode but sub.
            CheckBox5b.Checked = False
            CheckBox6b.Checked = True
            ' When no step was passed, the step boxes keep the values restored from the file.
            If st(4) <> "0" Then
                ' Both step boxes of a set receive the same st(4), so one argument gives equal
                ' steps along both axes, for example "0.1" in TextBox_dxb and TextBox_dyb.
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            ' The four axis NumericUpDown boxes are overwritten even when no step was passed, with
            ' bsti 0 in that case, while the step text boxes keep their restored values.
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            ' CheckBox4xa, CheckBox4xb and CheckBox4ya are set in every mode; only CheckBox4yb
            ' differs from one mode to another.
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = True
            ' ComboBox2b is "Rect" in every mode branch, so the b set's stored shape counts only
            ' in a start without a recognised mode.
            ComboBox2b.Text = "Rect"
            ' wsf_xz gives the a set i_xz_t.out while the b set has i_xz.out; both sets use
            ' m_xz.out as their second file.
            TextBox1a.Text = CurDir & "\i_xz_t.out"
            TextBox6a.Text = CurDir & "\m_xz.out"
            TextBox_xa.Text = "x-axis"
            TextBox_ya.Text = "z-axis"
            CheckBox5a.Checked = False
            CheckBox6a.Checked = True
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            ' st(5) was already raised by one. A value outside NumericUpDown5's range is skipped
            ' and the restored value stays.
            If st(5) <> "0" Then
                ' CDec turns the raised text into the Decimal that Value expects, so an argument
                ' of 2 places 3 here.
                NumericUpDown5.Value = CDec(st(5))
            End If
            ' CheckBox3 is False in the wsf modes and True in the wsr, wsb, i_, a_, i_far and eps
            ' modes. The sub, m_, n_, k_ and i_*_t modes leave the restored value.
            CheckBox3.Checked = False
            ' CheckBox1e is set by every mode branch, so its restored value survives only a start
            ' without a recognised mode.
            CheckBox1e.Checked = True
            ' The title names the family: Wsf_cnt, Wsr_cnt, Wsb_cnt, or ems_cnt for sub and every
            ' Structure setting mode.
            Me.Text = "Wsf_cnt"
            ' Button3's caption becomes "u" before its click is raised, so its Click handler runs
            ' with that caption already in place.
            Button3.Text = "u"
            ' The click is raised in the middle of Load. An error its handler does not catch
            ' passes back here, where Resume Next ends that handler at the failing statement and
            ' Load goes on.
            Button3.PerformClick()
            ' Button_draw is clicked last in every branch, after both sets, NumericUpDown5 and the
            ' title hold their final values.
            Button_draw.PerformClick()

        ElseIf st(2) = "wsf_yz" Then
            ' wsf_yz follows wsf_xz field for field with yz file names and y-axis and z-axis
            ' texts; apart from the Label1a_Click call it sets nothing that wsf_xz does not.
            C = "Wsf_ems / \" & Fcap & " / Source setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If
            C = "Wsf / \" & Fcap
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            rit1 = wrect.right
            top1 = wrect.top
            If rit1 = 0 And top1 = 0 Then
            Else
                ms0 = 1
            End If
            TextBox4.Text = 1
            CheckBox1.Checked = True
            ' For example, a saved 2 becomes 10, while a saved 3 or 25 is kept as stored.
            If NumericUpDown3.Value <= 2 Then  '20180122
                NumericUpDown3.Value = 10
            End If
            TextBox1b.Text = CurDir & "\i_yz.out"
            TextBox6b.Text = CurDir & "\m_yz.out"
            TextBox_xb.Text = "y-axis"
            TextBox_yb.Text = "z-axis"
            CheckBox5b.Checked = False
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = True
            ComboBox2b.Text = "Rect"
            ' Unlike wsf_xz, this branch and every later one call Label1a_Click between filling
            ' the b set and the a set, passing Nothing as the event arguments.
            Label1a_Click(Label1a, Nothing)

            ' As in wsf_xz, the a set takes the _t file of the b set's section, here i_yz_t.out
            ' next to i_yz.out.
            TextBox1a.Text = CurDir & "\i_yz_t.out"
            TextBox6a.Text = CurDir & "\m_yz.out"
            TextBox_xa.Text = "y-axis"
            TextBox_ya.Text = "z-axis"
            CheckBox5a.Checked = False
            CheckBox6a.Checked = True
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox3.Checked = False
            CheckBox1e.Checked = True
            Me.Text = "Wsf_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()

        ElseIf st(2) = "wsr_xz" Then
            ' The wsr and wsb modes build their titles the same way with their own prefixes. Both
            ' windows must carry the current folder name in their titles to be found.
            C = "Wsr_ems / \" & Fcap & " / Source setting"
            ' The lookup and placement steps match the wsf branches; only the title prefixes
            ' differ.
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If
            C = "Wsr / \" & Fcap
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            rit1 = wrect.right
            top1 = wrect.top
            If rit1 = 0 And top1 = 0 Then
            Else
                ms0 = 1
            End If
            TextBox4.Text = 1
            ' The wsr modes clear CheckBox1 where the wsb modes set it; otherwise the two families
            ' write the same values.
            CheckBox1.Checked = False
            ' The wsr and wsb modes force NumericUpDown3 to 1 regardless of the saved value.
            NumericUpDown3.Value = 1
            ' wsr and wsb show the xy section in the b set and the xz or yz section in the a set,
            ' the same arrangement as the i_xz and i_yz modes.
            TextBox1b.Text = CurDir & "\i_xy.out"
            TextBox6b.Text = CurDir & "\m_xy.out"
            TextBox_xb.Text = "x-axis"
            TextBox_yb.Text = "y-axis"
            CheckBox5b.Checked = True
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = True
            ComboBox2b.Text = "Rect"
            ' Label1a_Click gets Label1a as sender and Nothing as e. An error it does not handle
            ' itself, such as one from reading e, stops it at that point and Load resumes with the
            ' a set.
            Label1a_Click(Label1a, Nothing)

            ' Unlike wsf, the a set here reads i_xz.out itself, with no _t suffix, paired with
            ' m_xz.out.
            TextBox1a.Text = CurDir & "\i_xz.out"
            TextBox6a.Text = CurDir & "\m_xz.out"

            TextBox_xa.Text = "x-axis"
            TextBox_ya.Text = "z-axis"
            CheckBox5a.Checked = False
            CheckBox6a.Checked = True
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If

            CheckBox3.Checked = True
            CheckBox1e.Checked = True
            Me.Text = "Wsr_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()

        ElseIf st(2) = "wsr_yz" Then
            ' wsr_yz differs from wsr_xz only in the a set, which gets the yz files and y-axis and
            ' z-axis texts.
            C = "Wsr_ems / \" & Fcap & " / Source setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If
            C = "Wsr / \" & Fcap
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            rit1 = wrect.right
            top1 = wrect.top
            If rit1 = 0 And top1 = 0 Then
            Else
                ms0 = 1
            End If
            TextBox4.Text = 1
            CheckBox1.Checked = False
            NumericUpDown3.Value = 1
            TextBox1b.Text = CurDir & "\i_xy.out"
            TextBox6b.Text = CurDir & "\m_xy.out"
            TextBox_xb.Text = "x-axis"
            TextBox_yb.Text = "y-axis"
            CheckBox5b.Checked = True
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = True
            ComboBox2b.Text = "Rect"
            Label1a_Click(Label1a, Nothing)

            TextBox1a.Text = CurDir & "\i_yz.out"
            TextBox6a.Text = CurDir & "\m_yz.out"

            TextBox_xa.Text = "y-axis"
            TextBox_ya.Text = "z-axis"
            CheckBox5a.Checked = False
            CheckBox6a.Checked = True
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox3.Checked = True
            CheckBox1e.Checked = True
            Me.Text = "Wsr_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()

        ElseIf st(2) = "wsb_xz" Then
            ' The wsb modes match the wsr modes field for field, apart from their window titles,
            ' the form title and CheckBox1, which is set here.
            C = "Wsb_ems / \" & Fcap & " / Source setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If
            C = "Wsb / \" & Fcap
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            rit1 = wrect.right
            top1 = wrect.top
            If rit1 = 0 And top1 = 0 Then
            Else
                ms0 = 1
            End If
            TextBox4.Text = 1
            CheckBox1.Checked = True
            NumericUpDown3.Value = 1
            TextBox1b.Text = CurDir & "\i_xy.out"
            TextBox6b.Text = CurDir & "\m_xy.out"
            TextBox_xb.Text = "x-axis"
            TextBox_yb.Text = "y-axis"
            CheckBox5b.Checked = True
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = True
            ComboBox2b.Text = "Rect"
            Label1a_Click(Label1a, Nothing)

            TextBox1a.Text = CurDir & "\i_xz.out"
            TextBox6a.Text = CurDir & "\m_xz.out"

            TextBox_xa.Text = "x-axis"
            TextBox_ya.Text = "z-axis"
            CheckBox5a.Checked = False
            CheckBox6a.Checked = True
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox3.Checked = True
            CheckBox1e.Checked = True
            Me.Text = "Wsb_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()

        ElseIf st(2) = "wsb_yz" Then
            ' wsb_yz differs from wsb_xz only in the a set's yz files and its y-axis and z-axis
            ' texts.
            C = "Wsb_ems / \" & Fcap & " / Source setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If
            C = "Wsb / \" & Fcap
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            rit1 = wrect.right
            top1 = wrect.top
            If rit1 = 0 And top1 = 0 Then
            Else
                ms0 = 1
            End If

            TextBox4.Text = 1
            CheckBox1.Checked = True
            NumericUpDown3.Value = 1
            TextBox1b.Text = CurDir & "\i_xy.out"
            TextBox6b.Text = CurDir & "\m_xy.out"
            TextBox_xb.Text = "x-axis"
            TextBox_yb.Text = "y-axis"
            CheckBox5b.Checked = True
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = True
            ComboBox2b.Text = "Rect"
            Label1a_Click(Label1a, Nothing)

            TextBox1a.Text = CurDir & "\i_yz.out"
            TextBox6a.Text = CurDir & "\m_yz.out"

            TextBox_xa.Text = "y-axis"
            TextBox_ya.Text = "z-axis"
            CheckBox5a.Checked = False
            CheckBox6a.Checked = True
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox3.Checked = True
            CheckBox1e.Checked = True
            Me.Text = "Wsb_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()

        ElseIf st(2) = "sub" Then
            ' The sub mode looks only for the "sub.dat setting" window. It never sets rit1, top1
            ' or ms0.
            C = "Wsems / \" & Fcap & " / sub.dat setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If
            TextBox4.Text = 1
            CheckBox1.Checked = False
            NumericUpDown3.Value = 1
            ' The b set alone uses afm_xy.out, and both CheckBox5b and CheckBox6b are cleared; sub
            ' is the only mode that clears CheckBox6b.
            TextBox1b.Text = CurDir & "\afm_xy.out"
            TextBox6b.Text = CurDir & "\m_xy.out"
            TextBox_xb.Text = "x-axis"
            TextBox_yb.Text = "y-axis"
            CheckBox5b.Checked = False
            CheckBox6b.Checked = False
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = True
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            ' The a set names m_xy.out twice, as both its first and its second file, as m_xy does.
            TextBox1a.Text = CurDir & "\m_xy.out"
            TextBox6a.Text = CurDir & "\m_xy.out"
            TextBox_xa.Text = "x-axis"
            TextBox_ya.Text = "y-axis"
            CheckBox5a.Checked = True 'staticψb'
            CheckBox6a.Checked = True 'staticφm'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()

        ElseIf st(2) = "m_xy" Then
            ' From here on every mode looks for the same "Structure setting" title and skips the
            ' second window, so ms0 keeps 0.
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            ' Only m_xy reads st(3). "0" (not given) gives 1 with CheckBox1 set. Any other whole
            ' number goes into TextBox4 and clears CheckBox1. The comparison with 0 is numeric, so
            ' the text "0" matches.
            If st(3) = 0 Then
                ' With st(3) "0" the mode behaves like the other xy modes: TextBox4 shows 1 and
                ' CheckBox1 is set.
                TextBox4.Text = 1
                CheckBox1.Checked = True
                NumericUpDown3.Value = 1
            Else
                ' For an argument of "3", TextBox4 becomes "3" and CheckBox1 is cleared;
                ' NumericUpDown3 is 1 on both paths.
                TextBox4.Text = CInt(st(3))
                CheckBox1.Checked = False
                NumericUpDown3.Value = 1
            End If

            TextBox1b.Text = CurDir & "\i_xy.out"
            TextBox6b.Text = CurDir & "\m_xy.out"
            TextBox_xb.Text = "x-axis"
            TextBox_yb.Text = "y-axis"
            CheckBox5b.Checked = True
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = True
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            ' As in sub, the a set shows m_xy.out in both file slots.
            TextBox1a.Text = CurDir & "\m_xy.out"
            TextBox6a.Text = CurDir & "\m_xy.out"

            TextBox_xa.Text = "x-axis"
            TextBox_ya.Text = "y-axis"
            CheckBox5a.Checked = True 'staticψa'
            CheckBox6a.Checked = True 'staticφm'
            ' Only m_xy and a_xy copy TextBox4a into TextBox7a.
            TextBox7a.Text = TextBox4a.Text
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()
        ElseIf st(2) = "m_xz" Then
            ' The m_, n_ and k_ modes of one section write the same b set and differ in the a
            ' set's first file only: m_, n_ or k_ followed by the section name, always paired with
            ' the m_ file. m_xy adds its count argument and the TextBox7a copy.
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            TextBox4.Text = 1
            ' In the m_, n_ and k_ families CheckBox1 is set for the xy section and cleared for
            ' xz, yz, z045 and z135; m_xy also clears it when a count is given.
            CheckBox1.Checked = False
            NumericUpDown3.Value = 1
            TextBox1b.Text = CurDir & "\i_xz.out"
            TextBox6b.Text = CurDir & "\m_xz.out"
            TextBox_xb.Text = "x-axis"
            TextBox_yb.Text = "z-axis"
            CheckBox5b.Checked = False
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            ' In the Wsems modes the b set's CheckBox4yb is cleared when the b file is an xz, yz
            ' or r-z section and set for xy. The wsf modes set it even for xz and yz.
            CheckBox4yb.Checked = False
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            TextBox1a.Text = CurDir & "\m_xz.out"
            TextBox6a.Text = CurDir & "\m_xz.out"

            TextBox_xa.Text = "x-axis"
            TextBox_ya.Text = "z-axis"
            ' CheckBox5a is cleared for every xz, yz and r-z a set. It is set only where the a set
            ' is an xy section, and not even there in i_xy_t and eps.
            CheckBox5a.Checked = False 'staticψa'
            CheckBox6a.Checked = True 'staticφm'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()
        ElseIf st(2) = "m_yz" Then
            ' m_yz matches m_xz with the yz files and y-axis and z-axis texts in both sets.
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            TextBox4.Text = 1
            CheckBox1.Checked = False
            NumericUpDown3.Value = 1
            TextBox1b.Text = CurDir & "\i_yz.out"
            TextBox6b.Text = CurDir & "\m_yz.out"
            TextBox_xb.Text = "y-axis"
            TextBox_yb.Text = "z-axis"
            CheckBox5b.Checked = False
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = False
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            TextBox1a.Text = CurDir & "\m_yz.out"
            TextBox6a.Text = CurDir & "\m_yz.out"

            TextBox_xa.Text = "y-axis"
            TextBox_ya.Text = "z-axis"
            CheckBox5a.Checked = False 'staticψa'
            CheckBox6a.Checked = True 'staticφm'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()
        ElseIf st(2) = "n_xy" Then
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            TextBox4.Text = 1
            ' Set here as in k_xy, while n_xz and n_yz clear it.
            CheckBox1.Checked = True
            NumericUpDown3.Value = 1
            TextBox1b.Text = CurDir & "\i_xy.out"
            TextBox6b.Text = CurDir & "\m_xy.out"
            TextBox_xb.Text = "x-axis"
            TextBox_yb.Text = "y-axis"
            CheckBox5b.Checked = True
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = True
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            ' Only the a set's first file changes to n_xy.out; its second stays m_xy.out, and the
            ' b set is the same as in m_xy.
            TextBox1a.Text = CurDir & "\n_xy.out"
            TextBox6a.Text = CurDir & "\m_xy.out"

            TextBox_xa.Text = "x-axis"
            TextBox_ya.Text = "y-axis"
            CheckBox5a.Checked = True 'staticψa'
            CheckBox6a.Checked = True 'staticφm'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()
        ElseIf st(2) = "n_xz" Then
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            TextBox4.Text = 1
            CheckBox1.Checked = False
            NumericUpDown3.Value = 1
            TextBox1b.Text = CurDir & "\i_xz.out"
            TextBox6b.Text = CurDir & "\m_xz.out"
            TextBox_xb.Text = "x-axis"
            TextBox_yb.Text = "z-axis"
            CheckBox5b.Checked = False
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = False
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            ' n_xz pairs n_xz.out with m_xz.out in the a set, beside i_xz.out and m_xz.out in the
            ' b set.
            TextBox1a.Text = CurDir & "\n_xz.out"
            TextBox6a.Text = CurDir & "\m_xz.out"

            TextBox_xa.Text = "x-axis"
            TextBox_ya.Text = "z-axis"
            CheckBox5a.Checked = False 'staticψa'
            CheckBox6a.Checked = True 'staticφm'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()
        ElseIf st(2) = "n_yz" Then
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            TextBox4.Text = 1
            CheckBox1.Checked = False
            NumericUpDown3.Value = 1
            TextBox1b.Text = CurDir & "\i_yz.out"
            TextBox6b.Text = CurDir & "\m_yz.out"
            TextBox_xb.Text = "y-axis"
            TextBox_yb.Text = "z-axis"
            CheckBox5b.Checked = False
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = False
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            TextBox1a.Text = CurDir & "\n_yz.out"
            TextBox6a.Text = CurDir & "\m_yz.out"

            TextBox_xa.Text = "y-axis"
            TextBox_ya.Text = "z-axis"
            CheckBox5a.Checked = False 'staticψa'
            CheckBox6a.Checked = True 'staticφm'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()
        ElseIf st(2) = "k_xy" Then
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            TextBox4.Text = 1
            CheckBox1.Checked = True
            NumericUpDown3.Value = 1
            TextBox1b.Text = CurDir & "\i_xy.out"
            TextBox6b.Text = CurDir & "\m_xy.out"
            TextBox_xb.Text = "x-axis"
            TextBox_yb.Text = "y-axis"
            CheckBox5b.Checked = True
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = True
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            ' k_xy is n_xy with k_xy.out as the a set's first file; like n_xy it does not copy
            ' TextBox4a into TextBox7a.
            TextBox1a.Text = CurDir & "\k_xy.out"
            TextBox6a.Text = CurDir & "\m_xy.out"
            TextBox_xa.Text = "x-axis"
            TextBox_ya.Text = "y-axis"
            CheckBox5a.Checked = True 'staticψa'
            CheckBox6a.Checked = True 'staticφm'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()
        ElseIf st(2) = "k_xz" Then
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            TextBox4.Text = 1
            CheckBox1.Checked = False
            NumericUpDown3.Value = 1
            TextBox1b.Text = CurDir & "\i_xz.out"
            TextBox6b.Text = CurDir & "\m_xz.out"
            TextBox_xb.Text = "x-axis"
            TextBox_yb.Text = "z-axis"
            CheckBox5b.Checked = False
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = False
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            TextBox1a.Text = CurDir & "\k_xz.out"
            TextBox6a.Text = CurDir & "\m_xz.out"
            TextBox_xa.Text = "x-axis"
            TextBox_ya.Text = "z-axis"
            CheckBox5a.Checked = False 'staticψa'
            CheckBox6a.Checked = True 'staticφm'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()
        ElseIf st(2) = "k_yz" Then
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            TextBox4.Text = 1
            CheckBox1.Checked = False
            NumericUpDown3.Value = 1
            TextBox1b.Text = CurDir & "\i_yz.out"
            TextBox6b.Text = CurDir & "\m_yz.out"
            TextBox_xb.Text = "y-axis"
            TextBox_yb.Text = "z-axis"
            CheckBox5b.Checked = False
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = False
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            TextBox1a.Text = CurDir & "\k_yz.out"
            TextBox6a.Text = CurDir & "\m_yz.out"
            TextBox_xa.Text = "y-axis"
            TextBox_ya.Text = "z-axis"
            CheckBox5a.Checked = False 'staticψa'
            CheckBox6a.Checked = True 'staticφm'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()

        ElseIf st(2) = "m_z045" Then
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            TextBox4.Text = 1
            CheckBox1.Checked = False
            NumericUpDown3.Value = 1
            ' The z045 modes label both axes r-axis and z-axis, with i_z045.out and m_z045.out in
            ' the b set.
            TextBox1b.Text = CurDir & "\i_z045.out"
            TextBox6b.Text = CurDir & "\m_z045.out"
            TextBox_xb.Text = "r-axis"
            TextBox_yb.Text = "z-axis"
            CheckBox5b.Checked = False
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = False
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            TextBox1a.Text = CurDir & "\m_z045.out"
            TextBox6a.Text = CurDir & "\m_z045.out"
            TextBox_xa.Text = "r-axis"
            TextBox_ya.Text = "z-axis"
            CheckBox5a.Checked = False 'staticψa'
            CheckBox6a.Checked = True 'staticφm'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()
        ElseIf st(2) = "n_z045" Then
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            TextBox4.Text = 1
            CheckBox1.Checked = False
            NumericUpDown3.Value = 1
            TextBox1b.Text = CurDir & "\i_z045.out"
            TextBox6b.Text = CurDir & "\m_z045.out"
            TextBox_xb.Text = "r-axis"
            TextBox_yb.Text = "z-axis"
            CheckBox5b.Checked = False
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = False
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            TextBox1a.Text = CurDir & "\n_z045.out"
            TextBox6a.Text = CurDir & "\m_z045.out"
            TextBox_xa.Text = "r-axis"
            TextBox_ya.Text = "z-axis"
            CheckBox5a.Checked = False 'staticψa'
            CheckBox6a.Checked = True 'staticφm'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()
        ElseIf st(2) = "k_z045" Then
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            TextBox4.Text = 1
            CheckBox1.Checked = False
            NumericUpDown3.Value = 1
            TextBox1b.Text = CurDir & "\i_z045.out"
            TextBox6b.Text = CurDir & "\m_z045.out"
            TextBox_xb.Text = "r-axis"
            TextBox_yb.Text = "z-axis"
            CheckBox5b.Checked = False
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = False
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            TextBox1a.Text = CurDir & "\k_z045.out"
            TextBox6a.Text = CurDir & "\m_z045.out"
            TextBox_xa.Text = "r-axis"
            TextBox_ya.Text = "z-axis"
            CheckBox5a.Checked = False 'staticψa'
            CheckBox6a.Checked = True 'staticφm'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()

        ElseIf st(2) = "m_z135" Then
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            TextBox4.Text = 1
            CheckBox1.Checked = False
            NumericUpDown3.Value = 1
            ' The z135 modes mirror the z045 ones field for field, with z135 in every file name.
            TextBox1b.Text = CurDir & "\i_z135.out"
            TextBox6b.Text = CurDir & "\m_z135.out"
            TextBox_xb.Text = "r-axis"
            TextBox_yb.Text = "z-axis"
            CheckBox5b.Checked = False
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = False
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            TextBox1a.Text = CurDir & "\m_z135.out"
            TextBox6a.Text = CurDir & "\m_z135.out"
            TextBox_xa.Text = "r-axis"
            TextBox_ya.Text = "z-axis"
            CheckBox5a.Checked = False 'staticψa'
            CheckBox6a.Checked = True 'staticφm'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()
        ElseIf st(2) = "n_z135" Then
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            TextBox4.Text = 1
            CheckBox1.Checked = False
            NumericUpDown3.Value = 1
            TextBox1b.Text = CurDir & "\i_z135.out"
            TextBox6b.Text = CurDir & "\m_z135.out"
            TextBox_xb.Text = "r-axis"
            TextBox_yb.Text = "z-axis"
            CheckBox5b.Checked = False
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = False
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            TextBox1a.Text = CurDir & "\n_z135.out"
            TextBox6a.Text = CurDir & "\m_z135.out"
            TextBox_xa.Text = "r-axis"
            TextBox_ya.Text = "z-axis"
            CheckBox5a.Checked = False 'staticψa'
            CheckBox6a.Checked = True 'staticφm'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()
        ElseIf st(2) = "k_z135" Then
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            TextBox4.Text = 1
            CheckBox1.Checked = False
            NumericUpDown3.Value = 1
            TextBox1b.Text = CurDir & "\i_z135.out"
            TextBox6b.Text = CurDir & "\m_z135.out"
            TextBox_xb.Text = "r-axis"
            CheckBox5b.Checked = False
            CheckBox6b.Checked = True
            TextBox_yb.Text = "z-axis"
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = False
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            TextBox1a.Text = CurDir & "\k_z135.out"
            TextBox6a.Text = CurDir & "\m_z135.out"
            TextBox_xa.Text = "r-axis"
            TextBox_ya.Text = "z-axis"
            CheckBox5a.Checked = False 'staticψa'
            CheckBox6a.Checked = True 'staticφm'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()

        ElseIf st(2) = "i_xy" Then
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            TextBox4.Text = 1
            CheckBox1.Checked = True
            NumericUpDown3.Value = 1
            ' i_xy shows the xz section in the b set beside the xy section in the a set, while
            ' i_xz and i_yz put the xy section in the b set.
            TextBox1b.Text = CurDir & "\i_xz.out"
            TextBox6b.Text = CurDir & "\m_xz.out"
            TextBox_xb.Text = "x-axis"
            TextBox_yb.Text = "z-axis"
            CheckBox5b.Checked = False
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = False
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            TextBox1a.Text = CurDir & "\i_xy.out"
            TextBox6a.Text = CurDir & "\m_xy.out"
            TextBox_xa.Text = "x-axis"
            TextBox_ya.Text = "y-axis"
            CheckBox5a.Checked = True 'staticψa'
            CheckBox6a.Checked = True 'staticφm'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox3.Checked = True
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()

        ElseIf st(2) = "i_xz" Then
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            TextBox4.Text = 1
            CheckBox1.Checked = True
            NumericUpDown3.Value = 1
            TextBox1b.Text = CurDir & "\i_xy.out"
            TextBox6b.Text = CurDir & "\m_xy.out"
            TextBox_xb.Text = "x-axis"
            TextBox_yb.Text = "y-axis"
            CheckBox5b.Checked = True
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = True
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            TextBox1a.Text = CurDir & "\i_xz.out"
            TextBox6a.Text = CurDir & "\m_xz.out"
            TextBox_xa.Text = "x-axis"
            TextBox_ya.Text = "z-axis"
            CheckBox5a.Checked = False 'staticψa'
            CheckBox6a.Checked = True 'staticφm'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox3.Checked = True
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()
        ElseIf st(2) = "i_yz" Then
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            TextBox4.Text = 1
            CheckBox1.Checked = True
            NumericUpDown3.Value = 1
            TextBox1b.Text = CurDir & "\i_xy.out"
            TextBox6b.Text = CurDir & "\m_xy.out"
            TextBox_xb.Text = "x-axis"
            TextBox_yb.Text = "y-axis"
            CheckBox5b.Checked = True
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = True
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            TextBox1a.Text = CurDir & "\i_yz.out"
            TextBox6a.Text = CurDir & "\m_yz.out"
            TextBox_xa.Text = "y-axis"
            TextBox_ya.Text = "z-axis"
            CheckBox5a.Checked = False 'staticψa'
            CheckBox6a.Checked = True 'staticφm'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox3.Checked = True
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()

        ElseIf st(2) = "a_xy" Then
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            TextBox4.Text = 1
            CheckBox1.Checked = True
            NumericUpDown3.Value = 1
            ' The a_ section modes pair their a file with the i_ file of the same section in the b
            ' set: a_xy with i_xy.out, a_xz with i_xz.out and a_yz with i_yz.out.
            TextBox1b.Text = CurDir & "\i_xy.out"
            TextBox6b.Text = CurDir & "\m_xy.out"
            TextBox_xb.Text = "x-axis"
            TextBox_yb.Text = "y-axis"
            CheckBox5b.Checked = True
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = True
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            TextBox1a.Text = CurDir & "\a_xy.out"
            TextBox6a.Text = CurDir & "\m_xy.out"
            TextBox_xa.Text = "x-axis"
            TextBox_ya.Text = "y-axis"
            CheckBox5a.Checked = True 'staticψa'
            CheckBox6a.Checked = True 'staticφa'
            ' TextBox7a takes TextBox4a's text as it stands at this point, after the b set is
            ' filled and Label1a_Click has run.
            TextBox7a.Text = TextBox4a.Text
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox3.Checked = True
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()
        ElseIf st(2) = "a_xz" Then
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            TextBox4.Text = 1
            CheckBox1.Checked = True
            NumericUpDown3.Value = 1
            TextBox1b.Text = CurDir & "\i_xz.out"
            TextBox6b.Text = CurDir & "\m_xz.out"
            TextBox_xb.Text = "x-axis"
            TextBox_yb.Text = "z-axis"
            CheckBox5b.Checked = False
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = False
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            TextBox1a.Text = CurDir & "\a_xz.out"
            TextBox6a.Text = CurDir & "\m_xz.out"
            TextBox_xa.Text = "x-axis"
            TextBox_ya.Text = "z-axis"
            CheckBox5a.Checked = False 'staticψa'
            CheckBox6a.Checked = True 'staticφa'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox3.Checked = True
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()
        ElseIf st(2) = "a_yz" Then
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            TextBox4.Text = 1
            CheckBox1.Checked = True
            NumericUpDown3.Value = 1
            TextBox1b.Text = CurDir & "\i_yz.out"
            TextBox6b.Text = CurDir & "\m_yz.out"
            TextBox_xb.Text = "y-axis"
            TextBox_yb.Text = "z-axis"
            CheckBox5b.Checked = False
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = False
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            TextBox1a.Text = CurDir & "\a_yz.out"
            TextBox6a.Text = CurDir & "\m_yz.out"
            TextBox_xa.Text = "y-axis"
            TextBox_ya.Text = "z-axis"
            CheckBox5a.Checked = False 'staticψa'
            CheckBox6a.Checked = True 'staticφa'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox3.Checked = True
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()
        ElseIf st(2) = "i_xy_t" Then
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            TextBox4.Text = 1
            CheckBox1.Checked = True
            NumericUpDown3.Value = 1
            TextBox1b.Text = CurDir & "\i_xy.out"
            TextBox6b.Text = CurDir & "\m_xy.out"
            TextBox_xb.Text = "x-axis"
            TextBox_yb.Text = "y-axis"
            CheckBox5b.Checked = True
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = True
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            ' The _t modes keep the section's i_ file in the b set and put its _t file in the a
            ' set, paired with the m_ file.
            TextBox1a.Text = CurDir & "\i_xy_t.out"
            TextBox6a.Text = CurDir & "\m_xy.out"
            TextBox_xa.Text = "x-axis"
            TextBox_ya.Text = "y-axis"
            ' CheckBox5a is cleared here although the a set is an xy section.
            CheckBox5a.Checked = False 'staticψa'
            CheckBox6a.Checked = True 'staticφa'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()
        ElseIf st(2) = "i_xz_t" Then
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            TextBox4.Text = 1
            CheckBox1.Checked = True
            NumericUpDown3.Value = 1
            TextBox1b.Text = CurDir & "\i_xz.out"
            TextBox6b.Text = CurDir & "\m_xz.out"
            TextBox_xb.Text = "x-axis"
            TextBox_yb.Text = "z-axis"
            CheckBox5b.Checked = False
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = False
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            TextBox1a.Text = CurDir & "\i_xz_t.out"
            TextBox6a.Text = CurDir & "\m_xz.out"
            TextBox_xa.Text = "x-axis"
            TextBox_ya.Text = "z-axis"
            CheckBox5a.Checked = False 'staticψa'
            CheckBox6a.Checked = True 'staticφa'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()
        ElseIf st(2) = "i_yz_t" Then

            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            TextBox4.Text = 1
            CheckBox1.Checked = True
            NumericUpDown3.Value = 1
            TextBox1b.Text = CurDir & "\i_yz.out"
            TextBox6b.Text = CurDir & "\m_yz.out"
            TextBox_xb.Text = "y-axis"
            TextBox_yb.Text = "z-axis"
            CheckBox5b.Checked = False
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = False
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            TextBox1a.Text = CurDir & "\i_yz_t.out"
            TextBox6a.Text = CurDir & "\m_yz.out"
            TextBox_xa.Text = "y-axis"
            TextBox_ya.Text = "z-axis"
            CheckBox5a.Checked = False 'staticψa'
            CheckBox6a.Checked = True 'staticφa'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()
        ElseIf st(2) = "i_xy_f" Then
            ' i_xy_f and i_xy_b write the same b set as i_xy_t but set CheckBox5a and CheckBox3
            ' for their a files i_xy_f.out and i_xy_b.out.
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If
            TextBox4.Text = 1
            CheckBox1.Checked = True
            NumericUpDown3.Value = 1
            TextBox1b.Text = CurDir & "\i_xy.out"
            TextBox6b.Text = CurDir & "\m_xy.out"
            TextBox_xb.Text = "x-axis"
            TextBox_yb.Text = "y-axis"
            CheckBox5b.Checked = True
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = True
            ComboBox2b.Text = "Rect"
            Label1a_Click(Label1a, Nothing)
            TextBox1a.Text = CurDir & "\i_xy_f.out"
            TextBox6a.Text = CurDir & "\m_xy.out"
            TextBox_xa.Text = "x-axis"
            TextBox_ya.Text = "y-axis"
            CheckBox5a.Checked = True 'staticψa'
            CheckBox6a.Checked = True 'staticφa'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox3.Checked = True
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()

        ElseIf st(2) = "i_xy_b" Then
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            TextBox4.Text = 1
            CheckBox1.Checked = True
            NumericUpDown3.Value = 1
            TextBox1b.Text = CurDir & "\i_xy.out"
            TextBox6b.Text = CurDir & "\m_xy.out"
            TextBox_xb.Text = "x-axis"
            TextBox_yb.Text = "y-axis"
            CheckBox5b.Checked = True
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = True
            ComboBox2b.Text = "Rect"
            Label1a_Click(Label1a, Nothing)
            TextBox1a.Text = CurDir & "\i_xy_b.out"
            TextBox6a.Text = CurDir & "\m_xy.out"
            TextBox_xa.Text = "x-axis"
            TextBox_ya.Text = "y-axis"
            CheckBox5a.Checked = True 'staticψa'
            CheckBox6a.Checked = True 'staticφa'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox3.Checked = True
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()

        ElseIf st(2) = "i_z045" Then
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            TextBox4.Text = 1
            CheckBox1.Checked = True
            NumericUpDown3.Value = 1
            ' In i_z045 and i_z135 the b set shows the a_ file of the section and the a set the i_
            ' file; a_z045 and a_z135 swap the two.
            TextBox1b.Text = CurDir & "\a_z045.out"
            TextBox6b.Text = CurDir & "\m_z045.out"
            TextBox_xb.Text = "r-axis"
            TextBox_yb.Text = "z-axis"
            CheckBox5b.Checked = False
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = False
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            TextBox1a.Text = CurDir & "\i_z045.out"
            TextBox6a.Text = CurDir & "\m_z045.out"
            TextBox_xa.Text = "r-axis"
            TextBox_ya.Text = "z-axis"
            CheckBox5a.Checked = False 'staticψa'
            CheckBox6a.Checked = True 'staticφa'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox3.Checked = True
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()
        ElseIf st(2) = "i_z135" Then
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            TextBox4.Text = 1
            CheckBox1.Checked = True
            NumericUpDown3.Value = 1
            TextBox1b.Text = CurDir & "\a_z135.out"
            TextBox6b.Text = CurDir & "\m_z135.out"
            TextBox_xb.Text = "r-axis"
            TextBox_yb.Text = "z-axis"
            CheckBox5b.Checked = False
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = False
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            TextBox1a.Text = CurDir & "\i_z135.out"
            TextBox6a.Text = CurDir & "\m_z135.out"
            TextBox_xa.Text = "r-axis"
            TextBox_ya.Text = "z-axis"
            CheckBox5a.Checked = False 'staticψa'
            CheckBox6a.Checked = True 'staticφa'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox3.Checked = True
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()

        ElseIf st(2) = "a_z045" Then
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            TextBox4.Text = 1
            CheckBox1.Checked = True
            NumericUpDown3.Value = 1
            TextBox1b.Text = CurDir & "\i_z045.out"
            TextBox6b.Text = CurDir & "\m_z045.out"
            TextBox_xb.Text = "r-axis"
            TextBox_yb.Text = "z-axis"
            CheckBox5b.Checked = False
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = False
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            TextBox1a.Text = CurDir & "\a_z045.out"
            TextBox6a.Text = CurDir & "\m_z045.out"
            TextBox_xa.Text = "r-axis"
            TextBox_ya.Text = "z-axis"
            CheckBox5a.Checked = False 'staticψa'
            CheckBox6a.Checked = True 'staticφa'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox3.Checked = True
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()

        ElseIf st(2) = "a_z135" Then
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            TextBox4.Text = 1
            CheckBox1.Checked = True
            NumericUpDown3.Value = 1
            TextBox1b.Text = CurDir & "\i_z135.out"
            TextBox6b.Text = CurDir & "\m_z135.out"
            TextBox_xb.Text = "r-axis"
            TextBox_yb.Text = "z-axis"
            CheckBox5b.Checked = False
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = False
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            TextBox1a.Text = CurDir & "\a_z135.out"
            TextBox6a.Text = CurDir & "\m_z135.out"
            TextBox_xa.Text = "r-axis"
            TextBox_ya.Text = "z-axis"
            CheckBox5a.Checked = False 'staticψa'
            CheckBox6a.Checked = True 'staticφa'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox3.Checked = True
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()

        ElseIf st(2) = "i_far" Then
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            TextBox4.Text = 1
            CheckBox1.Checked = True
            NumericUpDown3.Value = 1
            ' i_far and eps use the i_xz.out and m_xz.out pair in the b set, with CheckBox4yb
            ' cleared.
            TextBox1b.Text = CurDir & "\i_xz.out"
            TextBox6b.Text = CurDir & "\m_xz.out"
            TextBox_xb.Text = "x-axis"
            TextBox_yb.Text = "z-axis"
            CheckBox5b.Checked = False
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = False
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            ' i_far sets no TextBox6a, so that box keeps its restored or fixed name. Its a set
            ' draws with "Circl" and sine axes instead of "Rect".
            TextBox1a.Text = CurDir & "\i_far.out"
            TextBox_xa.Text = "sinθx"
            TextBox_ya.Text = "sinθy"
            CheckBox5a.Checked = False 'staticψa'
            ' CheckBox6a is cleared only in i_far and eps; every other mode sets it, and these two
            ' are also the only modes that write no TextBox6a.
            CheckBox6a.Checked = False 'staticφa'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Circl"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox3.Checked = True
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()

        ElseIf st(2) = "eps" Then
            C = "Wsems / \" & Fcap & " / Structure setting"
            hnd = FindWindow(Nothing, C)
            GetWindowRect(hnd, wrect)
            lft0 = wrect.right
            top0 = wrect.top
            If lft0 = 0 And top0 = 0 Then
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(lft0 - 415, top0)
            End If

            TextBox4.Text = 1
            CheckBox1.Checked = True
            NumericUpDown3.Value = 1
            TextBox1b.Text = CurDir & "\i_xz.out"
            TextBox6b.Text = CurDir & "\m_xz.out"
            TextBox_xb.Text = "x-axis"
            TextBox_yb.Text = "z-axis"
            CheckBox5b.Checked = False
            CheckBox6b.Checked = True
            If st(4) <> "0" Then
                TextBox_dxb.Text = st(4)
                TextBox_dyb.Text = st(4)
            End If
            NumericUpDown_xb.Value = bsti
            NumericUpDown_yb.Value = bsti
            CheckBox4xb.Checked = True
            CheckBox4yb.Checked = False
            ComboBox2b.Text = "Rect"

            Label1a_Click(Label1a, Nothing)

            ' eps also leaves TextBox6a untouched.
            TextBox1a.Text = CurDir & "\eps.out"
            ' eps labels its a set x-axis and y-axis while its b set keeps x-axis and z-axis, and
            ' it draws the a set with "Rect" rather than i_far's "Circl".
            TextBox_xa.Text = "x-axis"
            TextBox_ya.Text = "y-axis"
            CheckBox5a.Checked = False 'staticψa'
            CheckBox6a.Checked = False 'staticφa'
            If st(4) <> "0" Then
                TextBox_dxa.Text = st(4)
                TextBox_dya.Text = st(4)
            End If
            NumericUpDown_xa.Value = bsti
            NumericUpDown_ya.Value = bsti
            CheckBox4xa.Checked = True
            CheckBox4ya.Checked = True
            ComboBox2a.Text = "Rect"
            If st(5) <> "0" Then
                NumericUpDown5.Value = CDec(st(5))
            End If
            CheckBox3.Checked = True
            CheckBox1e.Checked = True
            Me.Text = "ems_cnt"
            Button3.Text = "u"
            Button3.PerformClick()
            Button_draw.PerformClick()

        End If
        ' Runs after whichever mode branch was taken. The unhandled-exception handler is added
        ' last, once per Load.
        Button2.BackColor = System.Drawing.SystemColors.Control
        '/--- Detect Unhandled Exception

        AddHandler System.Threading.Thread.GetDomain().UnhandledException, AddressOf Application_UnhandledException

    End Sub

End Class
