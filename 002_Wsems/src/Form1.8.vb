' Handlers that put one of the item lists (B, F or L) into an add or edit state, plus one that
' shows a picture and text in Form7. Each Edit handler first runs that list's own Click handler.
' If the list is empty it enters add mode; otherwise it enters edit mode on the first selected
' item. Either way it hides every other group's buttons and disables the four lists, the file
' buttons and ListBox1; with no selection it falls through to Strct(). Editing an F or L item also
' selects the B or F item whose text holds the edited item's 1-based position in a number field,
' and the CheckBox handlers bring back the Add_?0 button while a Cancel button is showing.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The B list's Click handler runs first, so whatever it does to the list takes effect before
    ''' GetSelected is read below.
    ''' </summary>
    Private Sub Edit_B_Click(sender As Object, e As EventArgs)

        CheckBox2.Checked = False

        HscrolledListBox_B_Click(Me, EventArgs.Empty)

        ' With no items there is nothing to edit, so this branch shows Add_B0 as well as Add_B1
        ' and Add_B2; the edit branch below hides it.
        If HScrolledListBox_B.Items.Count = 0 Then

            Add_B1.Visible = True
            Add_B2.Visible = True
            Add_B0.Visible = True
            Cancel_B.Visible = True
            Panel_B1.Enabled = True

            Edit_B.Visible = False
            Up_B.Visible = False
            Down_B.Visible = False
            Rm_B.Visible = False

            Add_M1.Visible = False
            Add_M2.Visible = False
            Add_M0.Visible = False
            Cancel_M.Visible = False
            Edit_M.Visible = False
            Up_M.Visible = False
            Down_M.Visible = False
            Rm_M.Visible = False

            Add_F1.Visible = False
            Add_F2.Visible = False
            Add_F0.Visible = False
            Cancel_F.Visible = False
            Edit_F.Visible = False
            Up_F.Visible = False
            Down_F.Visible = False
            Rm_F.Visible = False

            Add_L1.Visible = False
            Add_L2.Visible = False
            Add_L0.Visible = False
            Cancel_L.Visible = False
            Edit_L.Visible = False
            Up_L.Visible = False
            Down_L.Visible = False
            Rm_L.Visible = False

            ' Disabling every list, the draw and next buttons, the file buttons and ListBox1 stops
            ' the user from changing selections or data while the B panel is open; each Edit path
            ' repeats this block.
            HScrolledListBox_M.Enabled = False
            HScrolledListBox_B.Enabled = False
            HScrolledListBox_F.Enabled = False
            HScrolledListBox_L.Enabled = False
            Button_draw.Enabled = False
            Button_next.Enabled = False
            Open.Enabled = False
            Save.Enabled = False
            Clear.Enabled = False
            Transfer.Enabled = False

            ListBox1.Enabled = False
            Return
        End If

        Dim i As Integer

        ' Only the first selected index is acted on, because the branch returns; if nothing is
        ' selected the loop simply finishes and Strct() runs.
        For i = 0 To HScrolledListBox_B.Items.Count - 1

            If HScrolledListBox_B.GetSelected(i) = True Then

                ' Re-selects the item just found selected, so the selection itself is unchanged.
                HScrolledListBox_B.SetSelected(i, True)

                Add_B1.Visible = True
                Add_B2.Visible = True
                Add_B0.Visible = False
                Cancel_B.Visible = True
                Panel_B1.Enabled = True

                Edit_B.Visible = False
                Up_B.Visible = False
                Down_B.Visible = False
                Rm_B.Visible = False

                Add_M1.Visible = False
                Add_M2.Visible = False
                Add_M0.Visible = False
                Cancel_M.Visible = False
                Edit_M.Visible = False
                Up_M.Visible = False
                Down_M.Visible = False
                Rm_M.Visible = False

                Add_F1.Visible = False
                Add_F2.Visible = False
                Add_F0.Visible = False
                Cancel_F.Visible = False
                Edit_F.Visible = False
                Up_F.Visible = False
                Down_F.Visible = False
                Rm_F.Visible = False

                Add_L1.Visible = False
                Add_L2.Visible = False
                Add_L0.Visible = False
                Cancel_L.Visible = False
                Edit_L.Visible = False
                Up_L.Visible = False
                Down_L.Visible = False
                Rm_L.Visible = False

                HScrolledListBox_M.Enabled = False
                HScrolledListBox_B.Enabled = False
                HScrolledListBox_F.Enabled = False
                HScrolledListBox_L.Enabled = False
                Button_draw.Enabled = False
                Button_next.Enabled = False
                Open.Enabled = False
                Save.Enabled = False
                Clear.Enabled = False
                Transfer.Enabled = False

                ListBox1.Enabled = False
                ' Moves the caret to the first character and scrolls there, so TextBox_B opens at
                ' the top of its text.
                TextBox_B.SelectionStart = 0
                TextBox_B.ScrollToCaret()
                Return
            End If

        Next

        ' Reached only when the list has items but none is selected.
        Strct()

    End Sub

    ''' <summary>
    ''' Follows the same pattern as Edit_B_Click for the F list, but it neither clears CheckBox2 nor
    ''' scrolls a text box, and in edit mode it also selects matching B items.
    ''' </summary>
    Private Sub Edit_F_Click(sender As Object, e As EventArgs)

        Dim i, ii, ik As Integer
        Dim stmd1, stmd2 As String

        HScrolledListBox_F_Click(Me, EventArgs.Empty)

        ' As for B, Add_F0 is shown only when the list is empty.
        If HScrolledListBox_F.Items.Count = 0 Then

            Add_F1.Visible = True
            Add_F2.Visible = True
            Add_F0.Visible = True
            Cancel_F.Visible = True
            Panel_F1.Enabled = True

            Edit_F.Visible = False
            Up_F.Visible = False
            Down_F.Visible = False
            Rm_F.Visible = False

            Add_M1.Visible = False
            Add_M2.Visible = False
            Add_M0.Visible = False
            Cancel_M.Visible = False
            Edit_M.Visible = False
            Up_M.Visible = False
            Down_M.Visible = False
            Rm_M.Visible = False

            Add_B1.Visible = False
            Add_B2.Visible = False
            Add_B0.Visible = False
            Cancel_B.Visible = False
            Edit_B.Visible = False
            Up_B.Visible = False
            Down_B.Visible = False
            Rm_B.Visible = False

            Add_L1.Visible = False
            Add_L2.Visible = False
            Add_L0.Visible = False
            Cancel_L.Visible = False
            Edit_L.Visible = False
            Up_L.Visible = False
            Down_L.Visible = False
            Rm_L.Visible = False

            HScrolledListBox_M.Enabled = False
            HScrolledListBox_B.Enabled = False
            HScrolledListBox_F.Enabled = False
            HScrolledListBox_L.Enabled = False
            Button_draw.Enabled = False
            Button_next.Enabled = False
            Open.Enabled = False
            Save.Enabled = False
            Clear.Enabled = False
            Transfer.Enabled = False

            ListBox1.Enabled = False
            Return
        End If

        For i = 0 To HScrolledListBox_F.Items.Count - 1

            If HScrolledListBox_F.GetSelected(i) = True Then

                HScrolledListBox_F.SetSelected(i, True)

                Add_F1.Visible = True
                Add_F2.Visible = True
                Add_F0.Visible = False
                Cancel_F.Visible = True
                Panel_F1.Enabled = True

                Edit_F.Visible = False
                Up_F.Visible = False
                Down_F.Visible = False
                Rm_F.Visible = False

                Add_M1.Visible = False
                Add_M2.Visible = False
                Add_M0.Visible = False
                Cancel_M.Visible = False
                Edit_M.Visible = False
                Up_M.Visible = False
                Down_M.Visible = False
                Rm_M.Visible = False

                Add_B1.Visible = False
                Add_B2.Visible = False
                Add_B0.Visible = False
                Cancel_B.Visible = False
                Edit_B.Visible = False
                Up_B.Visible = False
                Down_B.Visible = False
                Rm_B.Visible = False

                Add_L1.Visible = False
                Add_L2.Visible = False
                Add_L0.Visible = False
                Cancel_L.Visible = False
                Edit_L.Visible = False
                Up_L.Visible = False
                Down_L.Visible = False
                Rm_L.Visible = False
                ' i is the 0-based index of the selected F item, so i + 1 is its 1-based number;
                ' each B item may carry 5-character number fields from offset 25 (25, 30, 35,
                ' ...), up to 101 of them, and a B item listing that number gets selected.
                For ik = 0 To HScrolledListBox_B.Items.Count - 1
                    stmd1 = HScrolledListBox_B.Items(ik)
                    ' Items whose first character is "c" are skipped without reading any fields.
                    If stmd1.Substring(0, 1) <> "c" Then

                        For ii = 0 To 100

                            Try
                                ' Example: a 37-character item yields fields at 25–29 and 30–34;
                                ' at ii = 2 the call asks for 35–39, runs past the end and throws,
                                ' which ends that item's scan, so a trailing partial field is
                                ' never read.
                                stmd2 = stmd1.Substring(25 + ii * 5, 5)

                                ' Blank fields are passed over rather than ending the scan, so
                                ' padding between numbers is allowed.
                                If stmd2.Trim <> "" Then
                                    If i + 1 = CInt(stmd2) Then
                                        ' Exit For leaves only the ii loop; the ik loop goes on,
                                        ' so every matching B item has SelectedIndex set in turn
                                        ' and the last match's assignment is the final one.
                                        HScrolledListBox_B.SelectedIndex = ik
                                        Exit For
                                    End If
                                End If
                            Catch ex As ArgumentOutOfRangeException
                                ' Ends only this item's field scan; the loop over B items
                                ' continues with the next item.
                                Exit For
                            End Try

                        Next

                    End If

                Next


                HScrolledListBox_M.Enabled = False
                HScrolledListBox_B.Enabled = False
                HScrolledListBox_F.Enabled = False
                HScrolledListBox_L.Enabled = False
                Button_draw.Enabled = False
                Button_next.Enabled = False
                Open.Enabled = False
                Save.Enabled = False
                Clear.Enabled = False
                Transfer.Enabled = False


                ListBox1.Enabled = False
                Return
            End If

        Next

        ' Reached only when the F list has items but none is selected.
        Strct()

    End Sub

    ''' <summary>
    ''' Follows the same pattern for the L list; in edit mode it selects the first F item whose
    ''' number field equals the selected L item's 1-based position.
    ''' </summary>
    Private Sub Edit_L_Click(sender As Object, e As EventArgs)

        Dim i, ii As Integer
        Dim stmd1, stmd2 As String

        HscrolledListBox_L_Click(Me, EventArgs.Empty)

        If HScrolledListBox_L.Items.Count = 0 Then

            Add_L1.Visible = True
            Add_L2.Visible = True
            Add_L0.Visible = True
            Cancel_L.Visible = True
            Panel_L1.Enabled = True

            Edit_L.Visible = False
            Up_L.Visible = False
            Down_L.Visible = False
            Rm_L.Visible = False

            Add_M1.Visible = False
            Add_M2.Visible = False
            Add_M0.Visible = False
            Cancel_M.Visible = False
            Edit_M.Visible = False
            Up_M.Visible = False
            Down_M.Visible = False
            Rm_M.Visible = False

            Add_B1.Visible = False
            Add_B2.Visible = False
            Add_B0.Visible = False
            Cancel_B.Visible = False
            Edit_B.Visible = False
            Up_B.Visible = False
            Down_B.Visible = False
            Rm_B.Visible = False

            Add_F1.Visible = False
            Add_F2.Visible = False
            Add_F0.Visible = False
            Cancel_F.Visible = False
            Edit_F.Visible = False
            Up_F.Visible = False
            Down_F.Visible = False
            Rm_F.Visible = False

            HScrolledListBox_M.Enabled = False
            HScrolledListBox_B.Enabled = False
            HScrolledListBox_F.Enabled = False
            HScrolledListBox_L.Enabled = False
            Button_draw.Enabled = False
            Button_next.Enabled = False
            Open.Enabled = False
            Save.Enabled = False
            Clear.Enabled = False
            Transfer.Enabled = False

            ListBox1.Enabled = False
            Return
        End If

        For i = 0 To HScrolledListBox_L.Items.Count - 1

            If HScrolledListBox_L.GetSelected(i) = True Then

                HScrolledListBox_L.SetSelected(i, True)

                Add_L1.Visible = True
                Add_L2.Visible = True
                Add_L0.Visible = False
                Cancel_L.Visible = True
                Panel_L1.Enabled = True

                Edit_L.Visible = False
                Up_L.Visible = False
                Down_L.Visible = False
                Rm_L.Visible = False

                Add_M1.Visible = False
                Add_M2.Visible = False
                Add_M0.Visible = False
                Cancel_M.Visible = False
                Edit_M.Visible = False
                Up_M.Visible = False
                Down_M.Visible = False
                Rm_M.Visible = False

                Add_B1.Visible = False
                Add_B2.Visible = False
                Add_B0.Visible = False
                Cancel_B.Visible = False
                Edit_B.Visible = False
                Up_B.Visible = False
                Down_B.Visible = False
                Rm_B.Visible = False

                Add_F1.Visible = False
                Add_F2.Visible = False
                Add_F0.Visible = False
                Cancel_F.Visible = False
                Edit_F.Visible = False
                Up_F.Visible = False
                Down_F.Visible = False
                Rm_F.Visible = False

                For ii = 0 To HScrolledListBox_F.Items.Count - 1
                    stmd1 = HScrolledListBox_F.Items(ii)

                    ' Each F item holds one number in characters 9–13, and every F item must be at
                    ' least 14 characters long because this Substring has no guard. A blank field
                    ' becomes "   0", which converts to 0 and can never equal i + 1, since that is
                    ' at least 1.
                    If stmd1.Substring(9, 5).Trim = "" Then
                        stmd2 = "   0"
                    Else
                        stmd2 = stmd1.Substring(9, 5)
                    End If

                    If stmd2.Trim <> "" Then
                        ' Example: with the third L item selected (i = 2), the first F item whose
                        ' characters 9–13 read "    3" is selected, and Exit For stops the search
                        ' there.
                        If i + 1 = CInt(stmd2) Then
                            HScrolledListBox_F.SelectedIndex = ii
                            Exit For
                        End If
                    End If

                Next

                HScrolledListBox_M.Enabled = False
                HScrolledListBox_B.Enabled = False
                HScrolledListBox_F.Enabled = False
                HScrolledListBox_L.Enabled = False
                Button_draw.Enabled = False
                Button_next.Enabled = False
                Open.Enabled = False
                Save.Enabled = False
                Clear.Enabled = False
                Transfer.Enabled = False


                ListBox1.Enabled = False
                Return
            End If

        Next

        ' Reached only when the L list has items but none is selected.
        Strct()

    End Sub

    ''' <summary>
    ''' A visible Cancel_F is taken as the sign that the F panel is in add or edit mode; in that
    ''' state any change of the check box shows Add_F0, even in edit mode where Edit_F_Click hid it.
    ''' </summary>
    Private Sub CheckBox_F_CheckedChanged(sender As Object, e As EventArgs)

        If Cancel_F.Visible = True Then Add_F0.Visible = True

    End Sub

    ''' <summary>
    ''' Same rule for the L panel, using Cancel_L and Add_L0.
    ''' </summary>
    Private Sub CheckBox_L_CheckedChanged(sender As Object, e As EventArgs)

        If Cancel_L.Visible = True Then Add_L0.Visible = True
    End Sub

    ''' <summary>
    ''' Shows Form7 next to this form, with a picture and text chosen by the pair of ListBox_B1 and
    ''' ListBox1 indices, then sizes Form7 to fit both.
    ''' </summary>
    Private Sub ListBox_B1_DoubleClick(sender As Object, e As EventArgs)

        ' Hiding before Show re-shows Form7 even if it is already open; its top-left corner is
        ' then placed 528 pixels right of this form's, at the same height.
        Form7.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New System.Drawing.Point(528, 0)
        Dim strm As String = ""
        ' Only the listed index pairs set a path and text; any other pair leaves strm at its
        ' initial value and Form7.TextBox1 keeps its previous text. Pairs (0,1) and (0,2) show
        ' their own pictures but reuse msg1_b00.
        If ListBox_B1.SelectedIndex = 0 Then
            If ListBox1.SelectedIndex = 0 Then
                strm = Wsems.CurDir & "\picture\1_b00.png"
                Form7.TextBox1.Text = msg1_b00
            ElseIf ListBox1.SelectedIndex = 1 Then
                strm = Wsems.CurDir & "\picture\1_b01.png"
                Form7.TextBox1.Text = msg1_b00
            ElseIf ListBox1.SelectedIndex = 2 Then
                strm = Wsems.CurDir & "\picture\1_b02.png"
                Form7.TextBox1.Text = msg1_b00
            End If
        ElseIf ListBox_B1.SelectedIndex = 1 Then
            If ListBox1.SelectedIndex = 0 Then
                strm = Wsems.CurDir & "\picture\1_b00a.png"
                Form7.TextBox1.Text = msg1_b00a
            ElseIf ListBox1.SelectedIndex = 1 Then
                strm = Wsems.CurDir & "\picture\1_b01a.png"
                Form7.TextBox1.Text = msg1_b01a
            End If
        ElseIf ListBox_B1.SelectedIndex = 2 Then
            If ListBox1.SelectedIndex = 0 Then
                strm = Wsems.CurDir & "\picture\1_b03.png"
                Form7.TextBox1.Text = msg1_b03
            End If
        ElseIf ListBox_B1.SelectedIndex = 3 Then
            If ListBox1.SelectedIndex = 0 Then
                strm = Wsems.CurDir & "\picture\1_b03a.png"
                Form7.TextBox1.Text = msg1_b03a
            End If
        End If
        ' kfrm is set to 1 on every double-click, whether or not a picture is found.
        kfrm = 1

        If IO.File.Exists(strm) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            ' The new image is assigned before the old one is disposed, so the PictureBox never
            ' holds a disposed image, and the old image is released at once.
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(strm)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            ' A second, separately opened copy of the file supplies the pixel size; the height
            ' keeps the aspect ratio at the box's current width, e.g. a width of 400 and an
            ' 800×600 image give 400 * 600 / 800 = 300.
            Using fs As New IO.FileStream(strm, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                'Fix height (Resize image)
                Form7.PictureBox1.Height = (Form7.PictureBox1.Width * img.Height) / img.Width
            End Using
        Else
            ' Without a picture file the box collapses to zero height, so Form7 ends up sized for
            ' its text alone.
            Form7.PictureBox1.Height = 0
        End If


        ' Scl7 runs after the picture height is set and before the sum below, so the sum uses
        ' TextBox1's height as it stands after Scl7 returns.
        Call Scl7()

        ' Form7's height is text plus picture plus 42 pixels, e.g. 120 + 300 + 42 = 462.
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42

    End Sub

End Class
