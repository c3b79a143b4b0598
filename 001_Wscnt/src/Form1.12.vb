' Lets the user pick one of three slots (a, b, c), each holding two path text boxes (the 1x and 6x
' boxes), and records the pick in the shared field fcs: 1–3 for the 1x boxes and 11–13 for the 6x
' boxes. Picking a slot brings its picture box to the front, tints its label pink and its text box
' lemon chiffon, and whitens the others. The pink label color is also state: the label
' BackColorChanged handlers keep only one label pink, and BirdEye_CheckedChanged reads the color
' to find the active slot. Right-clicking a path box that names an existing file points
' DirListBox1 at that file's folder, and FileListBox1.Pattern is taken from the text box paired
' with the checked radio button. The remaining handlers clear fields on double-click, toggle caret
' position, store the form position in top0/lft0 and cap the form size using frmw/frmh.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A left click makes slot a active for the first path box. A right click browses to the folder
    ''' of the file named in the box. The pattern block after the Select runs for every button, the
    ''' middle button included.
    ''' </summary>
    Private Sub TextBox1a_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox1a.MouseDown
        Select Case e.Button
            Case MouseButtons.Left
                ' fcs = 1 marks TextBox1a as the active box. Slot b uses 2, slot c uses 3, and the
                ' 6x boxes use 11–13.
                fcs = 1
                ' The picture box is raised first and Button3 second, so Button3 stays above the
                ' picture box that was just raised.
                PictureBoxA.BringToFront()
                Button3.BringToFront()
                ' This pink is the marker that the label handlers and BirdEye compare against.
                ' Changing it raises Label1a_BackColorChanged, which whitens Label1b and Label1c
                ' and unchecks CheckBox4a and CheckBox4b before the next two lines run.
                Label1a.BackColor = Color.FromArgb(255, 192, 192)
                Label1b.BackColor = Color.FromName("White")
                Label1c.BackColor = Color.FromName("White")
                TextBox6a.BackColor = Color.FromName("White")
                TextBox6b.BackColor = Color.FromName("White")
                TextBox6c.BackColor = Color.FromName("White")
                TextBox1a.BackColor = Color.FromName("lemonChiffon")
                TextBox1b.BackColor = Color.FromName("White")
                TextBox1c.BackColor = Color.FromName("White")
                ' FileListBox1 goes back to a fixed height of 124 each time a slot box is picked.
                FileListBox1.Height = 124
            Case MouseButtons.Right
                ' Nothing happens for an empty box or a path that isn't an existing file. Such a
                ' text never reaches DirListBox1.Path.
                If TextBox1a.Text <> "" Then
                    If IO.File.Exists(TextBox1a.Text) = True Then
                        Dim mdir As String
                        mdir = System.IO.Path.GetDirectoryName(TextBox1a.Text)
                        DirListBox1.Path = mdir
                        DirListBox1.Refresh()
                    End If
                End If
        End Select
        ' The four radio buttons are checked in order a, b, c, d, and the first checked one wins.
        ' If none is checked, the pattern is left as it was.
        If RadioButton_a.Checked Then
            FileListBox1.Pattern = TextBox_a.Text
        ElseIf RadioButton_b.Checked Then
            FileListBox1.Pattern = TextBox_b.Text
        ElseIf RadioButton_c.Checked Then
            FileListBox1.Pattern = TextBox_c.Text
        ElseIf RadioButton_d.Checked Then
            FileListBox1.Pattern = TextBox_d.Text
        End If
    End Sub

    ''' <summary>
    ''' Works like TextBox1a_MouseDown, but for slot b: it sets fcs to 2, raises PictureBoxB and
    ''' tints Label1b.
    ''' </summary>
    Private Sub TextBox1b_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox1b.MouseDown
        Select Case e.Button
            Case MouseButtons.Left
                fcs = 2
                PictureBoxB.BringToFront()
                Button3.BringToFront()
                Label1a.BackColor = Color.FromName("White")
                Label1b.BackColor = Color.FromArgb(255, 192, 192)
                Label1c.BackColor = Color.FromName("White")
                TextBox6a.BackColor = Color.FromName("White")
                TextBox6b.BackColor = Color.FromName("White")
                TextBox6c.BackColor = Color.FromName("White")
                TextBox1a.BackColor = Color.FromName("White")
                TextBox1b.BackColor = Color.FromName("lemonChiffon")
                TextBox1c.BackColor = Color.FromName("White")
                FileListBox1.Height = 124
            Case MouseButtons.Right
                If TextBox1b.Text <> "" Then
                    If IO.File.Exists(TextBox1b.Text) = True Then
                        Dim mdir As String
                        mdir = System.IO.Path.GetDirectoryName(TextBox1b.Text)
                        DirListBox1.Path = mdir
                        DirListBox1.Refresh()
                    End If
                End If
        End Select
        If RadioButton_a.Checked Then
            FileListBox1.Pattern = TextBox_a.Text
        ElseIf RadioButton_b.Checked Then
            FileListBox1.Pattern = TextBox_b.Text
        ElseIf RadioButton_c.Checked Then
            FileListBox1.Pattern = TextBox_c.Text
        ElseIf RadioButton_d.Checked Then
            FileListBox1.Pattern = TextBox_d.Text
        End If
    End Sub

    ''' <summary>
    ''' Works like TextBox1a_MouseDown, but for slot c: it sets fcs to 3, raises PictureBoxC and
    ''' tints Label1c.
    ''' </summary>
    Private Sub TextBox1c_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox1c.MouseDown
        Select Case e.Button
            Case MouseButtons.Left
                fcs = 3
                PictureBoxC.BringToFront()
                Button3.BringToFront()
                Label1a.BackColor = Color.FromName("White")
                Label1b.BackColor = Color.FromName("White")
                Label1c.BackColor = Color.FromArgb(255, 192, 192)
                TextBox6a.BackColor = Color.FromName("White")
                TextBox6b.BackColor = Color.FromName("White")
                TextBox6c.BackColor = Color.FromName("White")
                TextBox1a.BackColor = Color.FromName("White")
                TextBox1b.BackColor = Color.FromName("White")
                TextBox1c.BackColor = Color.FromName("lemonChiffon")
                FileListBox1.Height = 124
            Case MouseButtons.Right
                If TextBox1c.Text <> "" Then
                    If IO.File.Exists(TextBox1c.Text) = True Then
                        Dim mdir As String
                        mdir = System.IO.Path.GetDirectoryName(TextBox1c.Text)
                        DirListBox1.Path = mdir
                        DirListBox1.Refresh()
                    End If
                End If
        End Select
        If RadioButton_a.Checked Then
            FileListBox1.Pattern = TextBox_a.Text
        ElseIf RadioButton_b.Checked Then
            FileListBox1.Pattern = TextBox_b.Text
        ElseIf RadioButton_c.Checked Then
            FileListBox1.Pattern = TextBox_c.Text
        ElseIf RadioButton_d.Checked Then
            FileListBox1.Pattern = TextBox_d.Text
        End If
    End Sub

    ''' <summary>
    ''' Differs from the 1x handlers in two ways: the pattern is set inside each button branch, so a
    ''' middle click changes nothing, and a left click also checks CheckBox6a.
    ''' </summary>
    Private Sub TextBox6a_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox6a.MouseDown
        Select Case e.Button
            Case MouseButtons.Left
                fcs = 11
                PictureBoxA.BringToFront()
                Button3.BringToFront()
                Label1a.BackColor = Color.FromArgb(255, 192, 192)
                Label1b.BackColor = Color.FromName("White")
                Label1c.BackColor = Color.FromName("White")
                TextBox1a.BackColor = Color.FromName("white")
                TextBox1b.BackColor = Color.FromName("white")
                TextBox1c.BackColor = Color.FromName("white")
                TextBox6a.BackColor = Color.FromName("lemonChiffon")
                TextBox6b.BackColor = Color.FromName("white")
                TextBox6c.BackColor = Color.FromName("white")
                ' If CheckBox6a was unchecked, this raises CheckBox6a_CheckedChanged. That handler
                ' repeats the highlighting, moves focus to DirListBox1 and refreshes FileListBox1.
                ' If the box was already checked, no event fires.
                CheckBox6a.Checked = True
                FileListBox1.Height = 124
                If RadioButton_a.Checked Then
                    FileListBox1.Pattern = TextBox_a.Text
                ElseIf RadioButton_b.Checked Then
                    FileListBox1.Pattern = TextBox_b.Text
                ElseIf RadioButton_c.Checked Then
                    FileListBox1.Pattern = TextBox_c.Text
                ElseIf RadioButton_d.Checked Then
                    FileListBox1.Pattern = TextBox_d.Text
                End If
            ' The right-click branch leaves fcs and the highlighting alone. It only browses to the
            ' file's folder and reapplies the pattern.
            Case MouseButtons.Right
                If TextBox6a.Text <> "" Then
                    If IO.File.Exists(TextBox6a.Text) = True Then
                        Dim mdir As String
                        mdir = System.IO.Path.GetDirectoryName(TextBox6a.Text)
                        DirListBox1.Path = mdir
                        DirListBox1.Refresh()
                    End If
                End If
                If RadioButton_a.Checked Then
                    FileListBox1.Pattern = TextBox_a.Text
                ElseIf RadioButton_b.Checked Then
                    FileListBox1.Pattern = TextBox_b.Text
                ElseIf RadioButton_c.Checked Then
                    FileListBox1.Pattern = TextBox_c.Text
                ElseIf RadioButton_d.Checked Then
                    FileListBox1.Pattern = TextBox_d.Text
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Slot b version of TextBox6a_MouseDown: it sets fcs to 12, raises PictureBoxB and checks
    ''' CheckBox6b.
    ''' </summary>
    Private Sub TextBox6b_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox6b.MouseDown
        Select Case e.Button
            Case MouseButtons.Left
                fcs = 12
                Label1a.BackColor = Color.FromName("White")
                Label1b.BackColor = Color.FromArgb(255, 192, 192)
                Label1c.BackColor = Color.FromName("White")
                PictureBoxB.BringToFront()
                Button3.BringToFront()
                TextBox1a.BackColor = Color.FromName("white")
                TextBox1b.BackColor = Color.FromName("white")
                TextBox1c.BackColor = Color.FromName("white")
                TextBox6a.BackColor = Color.FromName("white")
                TextBox6b.BackColor = Color.FromName("lemonChiffon")
                TextBox6c.BackColor = Color.FromName("white")
                CheckBox6b.Checked = True
                FileListBox1.Height = 124
                If RadioButton_a.Checked Then
                    FileListBox1.Pattern = TextBox_a.Text
                ElseIf RadioButton_b.Checked Then
                    FileListBox1.Pattern = TextBox_b.Text
                ElseIf RadioButton_c.Checked Then
                    FileListBox1.Pattern = TextBox_c.Text
                ElseIf RadioButton_d.Checked Then
                    FileListBox1.Pattern = TextBox_d.Text
                End If
            Case MouseButtons.Right
                If TextBox6b.Text <> "" Then
                    If IO.File.Exists(TextBox6b.Text) = True Then
                        Dim mdir As String
                        mdir = System.IO.Path.GetDirectoryName(TextBox6b.Text)
                        DirListBox1.Path = mdir
                        DirListBox1.Refresh()
                    End If
                End If
                If RadioButton_a.Checked Then
                    FileListBox1.Pattern = TextBox_a.Text
                ElseIf RadioButton_b.Checked Then
                    FileListBox1.Pattern = TextBox_b.Text
                ElseIf RadioButton_c.Checked Then
                    FileListBox1.Pattern = TextBox_c.Text
                ElseIf RadioButton_d.Checked Then
                    FileListBox1.Pattern = TextBox_d.Text
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Slot c version of TextBox6a_MouseDown: it sets fcs to 13, raises PictureBoxC and checks
    ''' CheckBox6c.
    ''' </summary>
    Private Sub TextBox6c_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox6c.MouseDown
        Select Case e.Button
            Case MouseButtons.Left
                fcs = 13
                Label1a.BackColor = Color.FromName("White")
                Label1b.BackColor = Color.FromName("White")
                Label1c.BackColor = Color.FromArgb(255, 192, 192)
                PictureBoxC.BringToFront()
                Button3.BringToFront()
                TextBox1a.BackColor = Color.FromName("white")
                TextBox1b.BackColor = Color.FromName("white")
                TextBox1c.BackColor = Color.FromName("white")
                TextBox6a.BackColor = Color.FromName("white")
                TextBox6b.BackColor = Color.FromName("white")
                TextBox6c.BackColor = Color.FromName("lemonChiffon")
                CheckBox6c.Checked = True
                FileListBox1.Height = 124
                If RadioButton_a.Checked Then
                    FileListBox1.Pattern = TextBox_a.Text
                ElseIf RadioButton_b.Checked Then
                    FileListBox1.Pattern = TextBox_b.Text
                ElseIf RadioButton_c.Checked Then
                    FileListBox1.Pattern = TextBox_c.Text
                ElseIf RadioButton_d.Checked Then
                    FileListBox1.Pattern = TextBox_d.Text
                End If
            Case MouseButtons.Right
                If TextBox6c.Text <> "" Then
                    If IO.File.Exists(TextBox6c.Text) = True Then
                        Dim mdir As String
                        mdir = System.IO.Path.GetDirectoryName(TextBox6c.Text)
                        DirListBox1.Path = mdir
                        DirListBox1.Refresh()
                    End If
                End If
                If RadioButton_a.Checked Then
                    FileListBox1.Pattern = TextBox_a.Text
                ElseIf RadioButton_b.Checked Then
                    FileListBox1.Pattern = TextBox_b.Text
                ElseIf RadioButton_c.Checked Then
                    FileListBox1.Pattern = TextBox_c.Text
                ElseIf RadioButton_d.Checked Then
                    FileListBox1.Pattern = TextBox_d.Text
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Checking the box selects the slot a 6x path the same way a left click on TextBox6a does.
    ''' Unchecking it only drops that box's highlight and unchecks CheckBox5a; fcs and Label1a keep
    ''' their values.
    ''' </summary>
    Private Sub CheckBox6a_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox6a.CheckedChanged
        If CheckBox6a.CheckState = CheckState.Checked Then
            ' This is reached both from a direct click on CheckBox6a and from TextBox6a_MouseDown.
            ' In the second case the highlighting is simply done twice with the same values.
            fcs = 11
            PictureBoxA.BringToFront()
            Button3.BringToFront()
            Label1a.BackColor = Color.FromArgb(255, 192, 192)
            Label1b.BackColor = Color.FromName("White")
            Label1c.BackColor = Color.FromName("White")
            TextBox1a.BackColor = Color.FromName("white")
            TextBox1b.BackColor = Color.FromName("white")
            TextBox1c.BackColor = Color.FromName("white")
            TextBox6a.BackColor = Color.FromName("lemonChiffon")
            TextBox6b.BackColor = Color.FromName("white")
            TextBox6c.BackColor = Color.FromName("white")
            ' Focus() moves input focus to DirListBox1 as a side effect. The height is reset only
            ' when that focus request fails and returns False.
            If Not DirListBox1.Focus() Then FileListBox1.Height = 124
            If RadioButton_a.Checked Then
                FileListBox1.Pattern = TextBox_a.Text
            ElseIf RadioButton_b.Checked Then
                FileListBox1.Pattern = TextBox_b.Text
            ElseIf RadioButton_c.Checked Then
                FileListBox1.Pattern = TextBox_c.Text
            ElseIf RadioButton_d.Checked Then
                FileListBox1.Pattern = TextBox_d.Text
            End If
            ' The refresh follows the pattern assignment, so the list is redrawn with the pattern
            ' just chosen.
            FileListBox1.Refresh()
        Else
            ' Only TextBox6a is whitened. The pink label stays, so BirdEye still treats slot a as
            ' active.
            TextBox6a.BackColor = Color.FromName("white")
            CheckBox5a.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Slot b version of CheckBox6a_CheckedChanged, using fcs 12, PictureBoxB, Label1b and
    ''' CheckBox5b.
    ''' </summary>
    Private Sub CheckBox6b_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox6b.CheckedChanged
        If CheckBox6b.CheckState = CheckState.Checked Then
            fcs = 12
            PictureBoxB.BringToFront()
            Button3.BringToFront()
            Label1a.BackColor = Color.FromName("White")
            Label1b.BackColor = Color.FromArgb(255, 192, 192)
            Label1c.BackColor = Color.FromName("White")
            TextBox1a.BackColor = Color.FromName("white")
            TextBox1b.BackColor = Color.FromName("white")
            TextBox1c.BackColor = Color.FromName("white")
            TextBox6a.BackColor = Color.FromName("white")
            TextBox6b.BackColor = Color.FromName("lemonChiffon")
            TextBox6c.BackColor = Color.FromName("white")
            If Not DirListBox1.Focus() Then FileListBox1.Height = 124
            If RadioButton_a.Checked Then
                FileListBox1.Pattern = TextBox_a.Text
            ElseIf RadioButton_b.Checked Then
                FileListBox1.Pattern = TextBox_b.Text
            ElseIf RadioButton_c.Checked Then
                FileListBox1.Pattern = TextBox_c.Text
            ElseIf RadioButton_d.Checked Then
                FileListBox1.Pattern = TextBox_d.Text
            End If
            FileListBox1.Refresh()
        Else
            TextBox6b.BackColor = Color.FromName("white")
            CheckBox5b.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Slot c version of CheckBox6a_CheckedChanged, using fcs 13, PictureBoxC, Label1c and
    ''' CheckBox5c.
    ''' </summary>
    Private Sub CheckBox6c_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox6c.CheckedChanged
        If CheckBox6c.CheckState = CheckState.Checked Then
            fcs = 13
            PictureBoxC.BringToFront()
            Button3.BringToFront()
            Label1a.BackColor = Color.FromName("White")
            Label1b.BackColor = Color.FromName("White")
            Label1c.BackColor = Color.FromArgb(255, 192, 192)
            TextBox1a.BackColor = Color.FromName("white")
            TextBox1b.BackColor = Color.FromName("white")
            TextBox1c.BackColor = Color.FromName("white")
            TextBox6a.BackColor = Color.FromName("white")
            TextBox6b.BackColor = Color.FromName("white")
            TextBox6c.BackColor = Color.FromName("lemonChiffon")
            If Not DirListBox1.Focus() Then FileListBox1.Height = 124
            If RadioButton_a.Checked Then
                FileListBox1.Pattern = TextBox_a.Text
            ElseIf RadioButton_b.Checked Then
                FileListBox1.Pattern = TextBox_b.Text
            ElseIf RadioButton_c.Checked Then
                FileListBox1.Pattern = TextBox_c.Text
            ElseIf RadioButton_d.Checked Then
                FileListBox1.Pattern = TextBox_d.Text
            End If
            FileListBox1.Refresh()
        Else
            TextBox6c.BackColor = Color.FromName("white")
            CheckBox5c.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking any of the six x/y text boxes empties it.
    ''' </summary>
    Private Sub TextBox_xa_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_xa.DoubleClick
        TextBox_xa.Text = ""

    End Sub

    Private Sub TextBox_ya_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_ya.DoubleClick
        TextBox_ya.Text = ""
    End Sub

    Private Sub TextBox_xb_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_xb.DoubleClick
        TextBox_xb.Text = ""
    End Sub

    Private Sub TextBox_yb_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_yb.DoubleClick
        TextBox_yb.Text = ""
    End Sub

    Private Sub TextBox_xc_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_xc.DoubleClick
        TextBox_xc.Text = ""
    End Sub

    Private Sub TextBox_yc_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_yc.DoubleClick
        TextBox_yc.Text = ""
    End Sub

    ''' <summary>
    ''' Whenever BirdEye toggles, in either direction, this unchecks the 6x check box of the slot
    ''' whose label is pink, if that box is checked. That runs the unchecked branch of the box's
    ''' handler. The chain stops at the first pink label, and since the label handlers keep at most
    ''' one pink, at most one box is affected.
    ''' </summary>
    Private Sub BirdEye_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BirdEye.CheckedChanged
        If Label1a.BackColor = Color.FromArgb(255, 192, 192) And CheckBox6a.Checked = True Then
            CheckBox6a.Checked = False
        ElseIf Label1b.BackColor = Color.FromArgb(255, 192, 192) And CheckBox6b.Checked = True Then
            CheckBox6b.Checked = False
        ElseIf Label1c.BackColor = Color.FromArgb(255, 192, 192) And CheckBox6c.Checked = True Then
            CheckBox6c.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Double-click puts the field back to the text 0.000e+00 rather than emptying it.
    ''' </summary>
    Private Sub TextBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.DoubleClick
        TextBox2.Text = "0.000e+00"
    End Sub

    ''' <summary>
    ''' A right click puts the box into the indeterminate state. Left clicks keep the check box's
    ''' built-in toggling. The five handlers below do the same for their boxes.
    ''' </summary>
    Private Sub CheckBox4xa_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox4xa.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            CheckBox4xa.CheckState = CheckState.Indeterminate
        End If
    End Sub

    Private Sub CheckBox4xb_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox4xb.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            CheckBox4xb.CheckState = CheckState.Indeterminate
        End If
    End Sub

    Private Sub CheckBox4xc_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox4xc.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            CheckBox4xc.CheckState = CheckState.Indeterminate
        End If
    End Sub

    Private Sub CheckBox4ya_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox4ya.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            CheckBox4ya.CheckState = CheckState.Indeterminate
        End If
    End Sub

    Private Sub CheckBox4yb_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox4yb.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            CheckBox4yb.CheckState = CheckState.Indeterminate
        End If
    End Sub

    Private Sub CheckBox4yc_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox4yc.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            CheckBox4yc.CheckState = CheckState.Indeterminate
        End If
    End Sub

    ''' <summary>
    ''' Keeps CheckBox2 and CheckBox3 from both being unchecked. For example, if CheckBox2 is
    ''' already off and the user unchecks CheckBox3, CheckBox2 is checked again.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = False AndAlso CheckBox2.Checked = False Then
            CheckBox2.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Button9a's text serves as a two-state toggle. When it shows "&gt;", the caret moves to the
    ''' end of TextBox1a so the tail of a long path is shown, and the arrow flips to "&lt;". The
    ''' next click sets the caret to position 1 and flips the arrow back.
    ''' </summary>
    Private Sub Button9a_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button9a.Click
        If Button9a.Text = ">" Then
            Button9a.Text = "<"
            ' Len of an empty string is 0, so an empty box puts the caret at 0.
            TextBox1a.SelectionStart = Len(TextBox1a.Text)
        Else
            Button9a.Text = ">"
            TextBox1a.SelectionStart = 1
        End If
    End Sub

    ''' <summary>
    ''' Same toggle as Button9a, applied to TextBox6a. Buttons 9b, 10b, 9c and 10c below do the same
    ''' for their slot's boxes.
    ''' </summary>
    Private Sub Button10a_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button10a.Click
        If Button10a.Text = ">" Then
            Button10a.Text = "<"
            TextBox6a.SelectionStart = Len(TextBox6a.Text)
        Else
            Button10a.Text = ">"
            TextBox6a.SelectionStart = 1
        End If
    End Sub

    Private Sub Button9b_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button9b.Click
        If Button9b.Text = ">" Then
            Button9b.Text = "<"
            TextBox1b.SelectionStart = Len(TextBox1b.Text)
        Else
            Button9b.Text = ">"
            TextBox1b.SelectionStart = 1
        End If
    End Sub

    Private Sub Button10b_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button10b.Click
        If Button10b.Text = ">" Then
            Button10b.Text = "<"
            TextBox6b.SelectionStart = Len(TextBox6b.Text)
        Else
            Button10b.Text = ">"
            TextBox6b.SelectionStart = 1
        End If
    End Sub

    Private Sub Button9c_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button9c.Click
        If Button9c.Text = ">" Then
            Button9c.Text = "<"
            TextBox1c.SelectionStart = Len(TextBox1c.Text)
        Else
            Button9c.Text = ">"
            TextBox1c.SelectionStart = 1
        End If
    End Sub

    Private Sub Button10c_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button10c.Click
        If Button10c.Text = ">" Then
            Button10c.Text = "<"
            TextBox6c.SelectionStart = Len(TextBox6c.Text)
        Else
            Button10c.Text = ">"
            TextBox6c.SelectionStart = 1
        End If
    End Sub

    ''' <summary>
    ''' A double-click empties the path box. The MouseDown handler for the box has already run on
    ''' the same clicks, so the slot is selected first.
    ''' </summary>
    Private Sub TextBox1a_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1a.DoubleClick
        TextBox1a.Text = ""
    End Sub
    Private Sub TextBox1b_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1b.DoubleClick
        TextBox1b.Text = ""
    End Sub
    Private Sub TextBox1c_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1c.DoubleClick
        TextBox1c.Text = ""
    End Sub
    Private Sub TextBox6a_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6a.DoubleClick
        TextBox6a.Text = ""
    End Sub
    Private Sub TextBox6b_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6b.DoubleClick
        TextBox6b.Text = ""
    End Sub
    Private Sub TextBox6c_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6c.DoubleClick
        TextBox6c.Text = ""
    End Sub
    ''' <summary>
    ''' Any change to Label1a's color unchecks CheckBox4a and CheckBox4b. This includes a change
    ''' back to white made by another label's handler.
    ''' </summary>
    Private Sub Label1a_BackColorChanged(sender As Object, e As EventArgs) Handles Label1a.BackColorChanged
        CheckBox4a.Checked = False
        CheckBox4b.Checked = False
        ' When Label1a turns pink, the other two labels are forced white, so only one label is
        ' pink at a time. Their own handlers then run, see white, and change no further labels.
        If Label1a.BackColor = Color.FromArgb(255, 192, 192) Then
            Label1b.BackColor = Color.FromName("White")
            Label1c.BackColor = Color.FromName("White")
        End If
    End Sub

    ''' <summary>
    ''' Same rule for Label1b: uncheck CheckBox4a and CheckBox4b, and whiten the other labels when
    ''' it turns pink.
    ''' </summary>
    Private Sub Label1b_BackColorChanged(sender As Object, e As EventArgs) Handles Label1b.BackColorChanged
        CheckBox4a.Checked = False
        CheckBox4b.Checked = False
        If Label1b.BackColor = Color.FromArgb(255, 192, 192) Then
            Label1c.BackColor = Color.FromName("White")
            Label1a.BackColor = Color.FromName("White")
        End If
    End Sub

    ''' <summary>
    ''' Same rule for Label1c.
    ''' </summary>
    Private Sub Label1c_BackColorChanged(sender As Object, e As EventArgs) Handles Label1c.BackColorChanged
        CheckBox4a.Checked = False
        CheckBox4b.Checked = False
        If Label1c.BackColor = Color.FromArgb(255, 192, 192) Then
            Label1a.BackColor = Color.FromName("White")
            Label1b.BackColor = Color.FromName("White")
        End If
    End Sub

    ''' <summary>
    ''' nvalue holds the value seen at the last double-click on either up-down control. Worked case:
    ''' value 5 and nvalue 0 give no reset, and nvalue becomes 5. A second double-click at 5
    ''' matches, resets the value to 1, and stores 1.
    ''' </summary>
    Private Sub NumericUpDown3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown3.DoubleClick
        ' nvalue is shared with NumericUpDown1_DoubleClick. A double-click here right after one
        ' there compares against that control's value.
        If NumericUpDown3.Value = nvalue Then NumericUpDown3.Value = 1
        nvalue = NumericUpDown3.Value
    End Sub

    ''' <summary>
    ''' Same two-step rule as NumericUpDown3, except the reset value is 100.
    ''' </summary>
    Private Sub NumericUpDown1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown1.DoubleClick
        If NumericUpDown1.Value = nvalue Then NumericUpDown1.Value = 100
        nvalue = NumericUpDown1.Value

    End Sub

    ''' <summary>
    ''' Records the form position in top0/lft0 whenever the form moves. The two branches differ only
    ''' in the left offset.
    ''' </summary>
    Private Sub Form1_LocationChanged(sender As Object, e As EventArgs) Handles MyBase.LocationChanged
        If Button3.Text = "u" Then
            top0 = Me.Top
            lft0 = Me.Left
        Else
            top0 = Me.Top
            ' When Button3 does not read "u", lft0 is shifted 415 pixels to the right of the
            ' form's left edge. For example, a form at Left = 100 gives lft0 = 515.
            lft0 = Me.Left + 415

        End If
    End Sub


    ''' <summary>
    ''' Scrolling Panel_P pins Button3 back to 0 on the axis that scrolled. Child positions in a
    ''' scrolled panel are relative to the visible area, so this keeps the button at the visible top
    ''' or left edge.
    ''' </summary>
    Private Sub Panel_P_Scroll(sender As Object, e As ScrollEventArgs) Handles Panel_P.Scroll
        If e.ScrollOrientation = ScrollOrientation.VerticalScroll Then
            Button3.Top = 0
        End If
        If e.ScrollOrientation = ScrollOrientation.HorizontalScroll Then
            Button3.Left = 0
        End If
    End Sub

    ''' <summary>
    ''' After a resize, Button3 is put back at the panel's top-left corner and brought in front of
    ''' the other panel controls.
    ''' </summary>
    Private Sub Panel_P_SizeChanged(sender As Object, e As EventArgs) Handles Panel_P.SizeChanged
        Button3.Top = 0
        Button3.Left = 0
        Button3.BringToFront()
    End Sub

    ''' <summary>
    ''' Caps the form size after every resize. Setting Width or Height here raises SizeChanged
    ''' again, but the second pass is already within the caps and changes nothing.
    ''' </summary>
    Private Sub Form1_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        If Button3.Text = "t" Then
            ' With Button3 reading "t", the width is capped at frmw + 20. Otherwise the cap is
            ' frmw + 420, which allows 400 pixels more. For example, frmw = 600 gives caps of 620
            ' and 1020.
            If Me.Width > frmw + 20 Then Me.Width = frmw + 20
        Else
            If Me.Width > Me.frmw + 420 Then Me.Width = frmw + 420

        End If
        ' The height cap is never below 820. For example, frmh = 700 gives a cap of 820, and frmh
        ' = 900 gives 920.
        If Me.Height > Math.Max(frmh + 20, 820) Then Me.Height = Math.Max(frmh + 20, 820)

    End Sub
End Class
