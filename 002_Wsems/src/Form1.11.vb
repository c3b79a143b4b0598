' Owner-draws the rows of several list boxes on the form, giving each row a white background when
' unselected, a PeachPuff or AntiqueWhite one when selected, and black or gray text depending on
' whether the list box is enabled. Every handler follows the same order: system background, then a
' solid fill over the row, then the text, then the focus rectangle. ListBox_B1's text colour also
' depends on the row index and on ListBox1.SelectedIndex. HScrolledListBox_M draws the first four
' characters of each item in red on a narrow WhiteSmoke strip and the rest in black.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws one row of ListBox_M1: the enabled state picks the palette (PeachPuff selection and
    ''' black text, or AntiqueWhite selection and gray text), and the selected flag in e.State picks
    ''' the fill.
    ''' </summary>
    Private Sub ListBox_M1_DrawItem(sender As Object, e As DrawItemEventArgs)
        ' Paints the system background for the row's state; each branch below then fills the whole
        ' row, so the system highlight colour is covered.
        e.DrawBackground()
        ' The control's own Enabled flag is read here, not anything in e.State, so the whole list
        ' switches palette together when it is enabled or disabled.
        If ListBox_M1.Enabled Then
            'Background
            If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                ' Unselected rows are white whatever the enabled state; only selected rows differ
                ' between the two branches.
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            Else
                ' Selected row in an enabled list: PeachPuff replaces the default highlight, so
                ' the black text stays readable.
                e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            End If
            'Drawing text
            Using sbr As New SolidBrush(Color.Black)
                ' A new Font derived from e.Font with Regular style drops any bold or italic the
                ' list box font carries; the Using block disposes it after this one row.
                Using font1 As New Drawing.Font(e.Font, FontStyle.Regular)
                    ' Text is drawn from the row's top-left corner with no layout rectangle, so it
                    ' is not wrapped or trimmed to the row width; the item object is converted to
                    ' a String for DrawString.
                    e.Graphics.DrawString(ListBox_M1.Items(e.Index), font1, sbr, e.Bounds.X, e.Bounds.Y)
                End Using
            End Using
        Else
            'Background
            If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            Else
                ' Selected row in a disabled list uses AntiqueWhite, so a selection is still
                ' visible while the gray text marks the list as inactive.
                e.Graphics.FillRectangle(Brushes.AntiqueWhite, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            End If
            'Drawing text
            Using sbr As New SolidBrush(Color.Gray)
                Using font1 As New Drawing.Font(e.Font, FontStyle.Regular)
                    e.Graphics.DrawString(ListBox_M1.Items(e.Index), font1, sbr, e.Bounds.X, e.Bounds.Y)
                End Using
            End Using
        End If

        ' Drawn last so the dotted focus outline sits on top of the fill and the text rather than
        ' being painted over.
        e.DrawFocusRectangle()
    End Sub

    ''' <summary>
    ''' Same two-palette scheme as ListBox_M1, reading its enabled state and items from ListBox_M3.
    ''' </summary>
    Private Sub ListBox_M3_DrawItem(sender As Object, e As DrawItemEventArgs)
        e.DrawBackground()
        If ListBox_M3.Enabled Then
            'Background
            If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            Else
                e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            End If
            'Drawing text
            Using sbr As New SolidBrush(Color.Black)
                Using font1 As New Drawing.Font(e.Font, FontStyle.Regular)
                    e.Graphics.DrawString(ListBox_M3.Items(e.Index), font1, sbr, e.Bounds.X, e.Bounds.Y)
                End Using
            End Using
        Else
            'Background
            If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            Else
                e.Graphics.FillRectangle(Brushes.AntiqueWhite, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            End If
            'Drawing text
            Using sbr As New SolidBrush(Color.Gray)
                Using font1 As New Drawing.Font(e.Font, FontStyle.Regular)
                    e.Graphics.DrawString(ListBox_M3.Items(e.Index), font1, sbr, e.Bounds.X, e.Bounds.Y)
                End Using
            End Using
        End If

        e.DrawFocusRectangle()
    End Sub

    ''' <summary>
    ''' Same two-palette scheme as ListBox_M1, applied to ListBox_M2's rows.
    ''' </summary>
    Private Sub ListBox_M2_DrawItem(sender As Object, e As DrawItemEventArgs)
        e.DrawBackground()
        If ListBox_M2.Enabled Then
            'Background
            If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            Else
                e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            End If
            'Drawing text
            Using sbr As New SolidBrush(Color.Black)
                Using font1 As New Drawing.Font(e.Font, FontStyle.Regular)
                    e.Graphics.DrawString(ListBox_M2.Items(e.Index), font1, sbr, e.Bounds.X, e.Bounds.Y)
                End Using
            End Using
        Else
            'Background
            If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            Else
                e.Graphics.FillRectangle(Brushes.AntiqueWhite, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            End If
            'Drawing text
            Using sbr As New SolidBrush(Color.Gray)
                Using font1 As New Drawing.Font(e.Font, FontStyle.Regular)
                    e.Graphics.DrawString(ListBox_M2.Items(e.Index), font1, sbr, e.Bounds.X, e.Bounds.Y)
                End Using
            End Using
        End If

        e.DrawFocusRectangle()
    End Sub


    ''' <summary>
    ''' Draws ListBox_B1 rows with the same backgrounds as the other lists, but when enabled the
    ''' text colour of each row also depends on its index and on which entry is selected in
    ''' ListBox1.
    ''' </summary>
    Private Sub ListBox_B1_DrawItem(sender As Object, e As DrawItemEventArgs)
        e.DrawBackground()
        ' A disabled ListBox_B1 ignores ListBox1 entirely and draws every row in gray in the Else
        ' branch.
        If ListBox_B1.Enabled Then
            'Background
            If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                ' The background fill is chosen before the ListBox1 check, so every row gets its
                ' fill even when no text is drawn.
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            Else
                e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            End If
            'Drawing text
            If ListBox1.SelectedIndex = 0 Then
                ' ListBox1 at index 0 makes every row black. If SelectedIndex is none of 0, 1 or 2
                ' (for example -1 with nothing selected), no branch matches and the row shows only
                ' its background and focus rectangle.
                Using sbr As New SolidBrush(Color.Black)
                    Using font1 As New Drawing.Font(e.Font, FontStyle.Regular)
                        e.Graphics.DrawString(ListBox_B1.Items(e.Index), font1, sbr, e.Bounds.X, e.Bounds.Y)
                    End Using
                End Using
            ElseIf ListBox1.SelectedIndex = 1 Then
                ' ListBox1 at index 1 keeps rows 0 and 1 black; for example, row 3 fails e.Index <
                ' 2 and is drawn gray below.
                If e.Index < 2 Then
                    Using sbr As New SolidBrush(Color.Black)
                        Using font1 As New Drawing.Font(e.Font, FontStyle.Regular)
                            e.Graphics.DrawString(ListBox_B1.Items(e.Index), font1, sbr, e.Bounds.X, e.Bounds.Y)
                        End Using
                    End Using
                Else
                    ' Rows past the allowed count are drawn gray while still selectable, since
                    ' only the text colour changes here.
                    Using sbr As New SolidBrush(Color.Gray)
                        Using font1 As New Drawing.Font(e.Font, FontStyle.Regular)
                            e.Graphics.DrawString(ListBox_B1.Items(e.Index), font1, sbr, e.Bounds.X, e.Bounds.Y)
                        End Using
                    End Using
                End If
            ElseIf ListBox1.SelectedIndex = 2 Then
                ' ListBox1 at index 2 keeps only row 0 black; rows 1 and up take the gray branch.
                If e.Index < 1 Then
                    Using sbr As New SolidBrush(Color.Black)
                        Using font1 As New Drawing.Font(e.Font, FontStyle.Regular)
                            e.Graphics.DrawString(ListBox_B1.Items(e.Index), font1, sbr, e.Bounds.X, e.Bounds.Y)
                        End Using
                    End Using
                Else
                    ' Same gray brush and regular font as the disabled case, so rows greyed out by
                    ' ListBox1 look like those in a disabled list.
                    Using sbr As New SolidBrush(Color.Gray)
                        Using font1 As New Drawing.Font(e.Font, FontStyle.Regular)
                            e.Graphics.DrawString(ListBox_B1.Items(e.Index), font1, sbr, e.Bounds.X, e.Bounds.Y)
                        End Using
                    End Using
                End If
            End If
        Else
            'Background
            If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            Else
                e.Graphics.FillRectangle(Brushes.AntiqueWhite, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            End If
            'Drawing text
            Using sbr As New SolidBrush(Color.Gray)
                Using font1 As New Drawing.Font(e.Font, FontStyle.Regular)
                    ' Disabled ListBox_B1: every row is gray regardless of ListBox1's selection.
                    e.Graphics.DrawString(ListBox_B1.Items(e.Index), font1, sbr, e.Bounds.X, e.Bounds.Y)
                End Using
            End Using
        End If
        ' Focus outline drawn last, after whichever text branch ran, including the case where no
        ' text was drawn.
        e.DrawFocusRectangle()
    End Sub


    ''' <summary>
    ''' Same two-palette scheme as ListBox_M1, applied to ListBox_F1.
    ''' </summary>
    Private Sub ListBox_F1_DrawItem(sender As Object, e As DrawItemEventArgs)
        e.DrawBackground()
        If ListBox_F1.Enabled Then
            'Background
            If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            Else
                e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            End If
            'Drawing text
            Using sbr As New SolidBrush(Color.Black)
                Using font1 As New Drawing.Font(e.Font, FontStyle.Regular)
                    e.Graphics.DrawString(ListBox_F1.Items(e.Index), font1, sbr, e.Bounds.X, e.Bounds.Y)
                End Using
            End Using
        Else
            'Background
            If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            Else
                e.Graphics.FillRectangle(Brushes.AntiqueWhite, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            End If
            'Drawing text
            Using sbr As New SolidBrush(Color.Gray)
                Using font1 As New Drawing.Font(e.Font, FontStyle.Regular)
                    e.Graphics.DrawString(ListBox_F1.Items(e.Index), font1, sbr, e.Bounds.X, e.Bounds.Y)
                End Using
            End Using
        End If

        e.DrawFocusRectangle()
    End Sub

    ''' <summary>
    ''' Same two-palette scheme as ListBox_M1, applied to ListBox_F4.
    ''' </summary>
    Private Sub ListBox_F4_DrawItem(sender As Object, e As DrawItemEventArgs)
        e.DrawBackground()
        If ListBox_F4.Enabled Then
            'Background
            If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            Else
                e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            End If
            'Drawing text
            Using sbr As New SolidBrush(Color.Black)
                Using font1 As New Drawing.Font(e.Font, FontStyle.Regular)
                    e.Graphics.DrawString(ListBox_F4.Items(e.Index), font1, sbr, e.Bounds.X, e.Bounds.Y)
                End Using
            End Using
        Else
            'Background
            If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            Else
                e.Graphics.FillRectangle(Brushes.AntiqueWhite, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            End If
            'Drawing text
            Using sbr As New SolidBrush(Color.Gray)
                Using font1 As New Drawing.Font(e.Font, FontStyle.Regular)
                    e.Graphics.DrawString(ListBox_F4.Items(e.Index), font1, sbr, e.Bounds.X, e.Bounds.Y)
                End Using
            End Using
        End If

        e.DrawFocusRectangle()
    End Sub

    ''' <summary>
    ''' Same two-palette scheme as ListBox_M1 for ListBox_F2, with an early exit before any drawing.
    ''' </summary>
    Private Sub ListBox_F2_DrawItem(sender As Object, e As DrawItemEventArgs)
        ' ListBox raises DrawItem with index -1 when it has no item to paint; returning here means
        ' Items(e.Index) is never read with -1 and nothing, not even the background, is drawn.
        If ListBox_F2.Items.Count < 0 Or e.Index < 0 Then Return
        e.DrawBackground()
        If ListBox_F2.Enabled Then
            'Background
            If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            Else
                e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            End If
            'Drawing text
            Using sbr As New SolidBrush(Color.Black)
                Using font1 As New Drawing.Font(e.Font, FontStyle.Regular)
                    ' Reached only with e.Index of 0 or more because of the guard at the top.
                    e.Graphics.DrawString(ListBox_F2.Items(e.Index), font1, sbr, e.Bounds.X, e.Bounds.Y)
                End Using
            End Using
        Else
            'Background
            If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            Else
                e.Graphics.FillRectangle(Brushes.AntiqueWhite, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            End If
            'Drawing text
            Using sbr As New SolidBrush(Color.Gray)
                Using font1 As New Drawing.Font(e.Font, FontStyle.Regular)
                    e.Graphics.DrawString(ListBox_F2.Items(e.Index), font1, sbr, e.Bounds.X, e.Bounds.Y)
                End Using
            End Using
        End If

        e.DrawFocusRectangle()
    End Sub


    ''' <summary>
    ''' Same two-palette scheme as ListBox_M1, applied to ListBox_L1.
    ''' </summary>
    Private Sub ListBox_L1_DrawItem(sender As Object, e As DrawItemEventArgs)
        e.DrawBackground()
        If ListBox_L1.Enabled Then
            'Background
            If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            Else
                e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            End If
            'Drawing text
            Using sbr As New SolidBrush(Color.Black)
                Using font1 As New Drawing.Font(e.Font, FontStyle.Regular)
                    e.Graphics.DrawString(ListBox_L1.Items(e.Index), font1, sbr, e.Bounds.X, e.Bounds.Y)
                End Using
            End Using
        Else
            'Background
            If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            Else
                e.Graphics.FillRectangle(Brushes.AntiqueWhite, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            End If
            'Drawing text
            Using sbr As New SolidBrush(Color.Gray)
                Using font1 As New Drawing.Font(e.Font, FontStyle.Regular)
                    e.Graphics.DrawString(ListBox_L1.Items(e.Index), font1, sbr, e.Bounds.X, e.Bounds.Y)
                End Using
            End Using
        End If

        e.DrawFocusRectangle()
    End Sub

    ''' <summary>
    ''' Same two-palette scheme as ListBox_M1, applied to ListBox_L4.
    ''' </summary>
    Private Sub ListBox_L4_DrawItem(sender As Object, e As DrawItemEventArgs)
        e.DrawBackground()
        If ListBox_L4.Enabled Then
            'Background
            If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            Else
                e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            End If
            'Drawing text
            Using sbr As New SolidBrush(Color.Black)
                Using font1 As New Drawing.Font(e.Font, FontStyle.Regular)
                    e.Graphics.DrawString(ListBox_L4.Items(e.Index), font1, sbr, e.Bounds.X, e.Bounds.Y)
                End Using
            End Using
        Else
            'Background
            If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            Else
                e.Graphics.FillRectangle(Brushes.AntiqueWhite, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            End If
            'Drawing text
            Using sbr As New SolidBrush(Color.Gray)
                Using font1 As New Drawing.Font(e.Font, FontStyle.Regular)
                    e.Graphics.DrawString(ListBox_L4.Items(e.Index), font1, sbr, e.Bounds.X, e.Bounds.Y)
                End Using
            End Using
        End If

        e.DrawFocusRectangle()
    End Sub

    ''' <summary>
    ''' Same two-palette scheme as ListBox_M1 for ListBox_L2, with the same early exit as
    ''' ListBox_F2.
    ''' </summary>
    Private Sub ListBox_L2_DrawItem(sender As Object, e As DrawItemEventArgs)
        ' With index -1 the handler returns before DrawBackground, so such a call leaves the area
        ' unpainted.
        If ListBox_L2.Items.Count < 0 Or e.Index < 0 Then Return
        e.DrawBackground()
        If ListBox_L2.Enabled Then
            'Background
            If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            Else
                e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            End If
            'Drawing text
            Using sbr As New SolidBrush(Color.Black)
                Using font1 As New Drawing.Font(e.Font, FontStyle.Regular)
                    e.Graphics.DrawString(ListBox_L2.Items(e.Index), font1, sbr, e.Bounds.X, e.Bounds.Y)
                End Using
            End Using
        Else
            'Background
            If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            Else
                e.Graphics.FillRectangle(Brushes.AntiqueWhite, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            End If
            'Drawing text
            Using sbr As New SolidBrush(Color.Gray)
                Using font1 As New Drawing.Font(e.Font, FontStyle.Regular)
                    e.Graphics.DrawString(ListBox_L2.Items(e.Index), font1, sbr, e.Bounds.X, e.Bounds.Y)
                End Using
            End Using
        End If

        e.DrawFocusRectangle()
    End Sub

    ''' <summary>
    ''' Draws HScrolledListBox_M rows as a four-character prefix and a remainder: when enabled, the
    ''' prefix is red over a 28-pixel WhiteSmoke strip and the remainder black; when disabled, the
    ''' whole item is gray over the same strip.
    ''' </summary>
    Private Sub HscrolledListBox_M_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs)

        ' Returns when the list is empty or the index is -1, so the Items lookup below always gets
        ' a valid index.
        If HScrolledListBox_M.Items.Count <= 0 Or e.Index < 0 Then Return
        e.DrawBackground()
        ' The item's ToString text is used both for the length test and for splitting into prefix
        ' and remainder.
        Dim itemStr As String = HScrolledListBox_M.Items(e.Index).ToString()
        ' Not in a Using block; it is disposed by the explicit call at the end, which runs on
        ' every path past the guard.
        Dim font1 As New System.Drawing.Font(e.Font, FontStyle.Regular)

        ' Items shorter than four characters get only the system background from DrawBackground:
        ' no fill, no text and no focus rectangle. For "ABC", Substring(0, 4) would throw, and
        ' this check keeps it from being reached.
        If itemStr.Length >= 4 Then
            If HScrolledListBox_M.Enabled Then
                If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                    e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
                Else
                    e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
                End If
                ' The 28-pixel strip at the left edge is painted over the row fill, so the prefix
                ' always sits on WhiteSmoke whether or not the row is selected.
                e.Graphics.FillRectangle(Brushes.WhiteSmoke, New RectangleF(e.Bounds.X, e.Bounds.Y, 28, e.Bounds.Height))
                ' The first four characters are split off and drawn alone in red at the row's left
                ' edge.
                Dim s1 As String = itemStr.Substring(0, 4)

                Using sbr1 As New SolidBrush(Color.Red)
                    e.Graphics.DrawString(s1, font1, sbr1, e.Bounds.X, e.Bounds.Y)
                End Using

                Dim offset As Integer = 3
                Dim s2 As String = itemStr.Substring(4)
                ' The remainder starts where the measured prefix ends, minus 3 pixels. For
                ' example, if MeasureText returns a width of 31 for the prefix, stringWidth is 28
                ' and the remainder starts at X + 28, right at the end of the WhiteSmoke strip.
                ' Measuring uses TextRenderer while drawing uses Graphics.DrawString, so the join
                ' depends on how the two measure the same font.
                Dim stringWidth As Integer = TextRenderer.MeasureText(itemStr.Substring(0, 4), font1).Width - offset

                Using sbr2 As New SolidBrush(Color.Black)
                    ' Drawn at the same Y as the prefix, so both parts share one baseline row.
                    e.Graphics.DrawString(s2, font1, sbr2, e.Bounds.X + stringWidth, e.Bounds.Y)
                End Using
            Else
                If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                    e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
                Else
                    e.Graphics.FillRectangle(Brushes.AntiqueWhite, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
                End If
                ' The disabled case keeps the same strip, so the row layout does not shift when
                ' the list is disabled.
                e.Graphics.FillRectangle(Brushes.WhiteSmoke, New RectangleF(e.Bounds.X, e.Bounds.Y, 28, e.Bounds.Height))

                Using sbr1 As New SolidBrush(System.Drawing.Color.Gray)
                    ' Disabled rows are not split: the full item text is drawn in gray from the
                    ' left edge, over the strip.
                    e.Graphics.DrawString(HScrolledListBox_M.Items(e.Index), font1, sbr1, e.Bounds.X, e.Bounds.Y)
                End Using
            End If
            ' Inside the length check, so rows with fewer than four characters never get a focus
            ' outline.
            e.DrawFocusRectangle()
        End If
        ' Releases the derived font on every path after the guard, including short items that drew
        ' nothing.
        font1.Dispose()
    End Sub

End Class
