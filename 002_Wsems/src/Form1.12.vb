' Owner-draws the rows of several list boxes by cutting each item string into fixed character
' fields and painting each field in its own colour. Each field after the first starts at the
' measured pixel width of the text before it, minus a 3-pixel margin. The _B, _F and _L lists
' colour their fields only while enabled and paint the whole item gray when disabled; the _Md,
' _Bd, _Fd and _Ld lists always split their items. Two label double-click handlers place Form7
' beside this form, load a picture and a text into it, set kfrm to 1, call Scl7, and then size
' Form7 from its contents.
Imports HScrolledListBox
Imports System.IO
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Field layout of an HScrolledListBox_B item, by character index: 0–3 code in black, 4 a
    ''' single letter, 5–7 in black, 8–11 in red, 12–24 in black, and 25 to the end in blue.
    ''' </summary>
    Private Sub HscrolledListBox_B_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs)
        ' Returns before reading Items, because Items.Item(-1) would throw. Windows can raise
        ' DrawItem with index -1, for example when an empty list has focus.
        If HScrolledListBox_B.Items.Count <= 0 Or e.Index < 0 Then Return
        e.DrawBackground()
        Dim msg As String = HScrolledListBox_B.Items.Item(e.Index).ToString
        Dim fnt As New System.Drawing.Font(e.Font, FontStyle.Regular)
        ' Items shorter than 30 characters keep only the default background from DrawBackground
        ' and get no focus rectangle. The fixed fields end at index 24, so any string of at least
        ' 25 characters would be long enough for every Substring call below.
        If msg.Length >= 30 Then


            If HScrolledListBox_B.Enabled = True Then


                ' State is a flags value, so the Selected bit is masked out before the comparison.
                ' Unselected rows are painted white and selected rows PeachPuff, which covers the
                ' system highlight from DrawBackground.
                If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                    e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
                Else
                    e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
                End If

                ' This 28-pixel WhiteSmoke strip is painted after the row background, so the strip
                ' behind the code field stays visible whether or not the row is selected.
                e.Graphics.FillRectangle(Brushes.WhiteSmoke, New RectangleF(e.Bounds.X, e.Bounds.Y, 28, e.Bounds.Height))

                Dim szL0Code As String = msg.Substring(0, 4)

                Using brushL0Code As SolidBrush = New SolidBrush(Color.Black)

                    e.Graphics.DrawString(szL0Code, fnt, brushL0Code, e.Bounds.X, e.Bounds.Y)
                End Using


                ' Each field's x offset is the TextRenderer width of the whole prefix before it,
                ' minus this margin. For example, if "AB12" measures 30 pixels, the letter at
                ' index 4 is drawn at Bounds.X + 27. Changing the margin moves every field after
                ' the first by the same amount.
                Dim szLeadMargin As Integer = 3
                Dim szlead1 As String = msg.Substring(4, 1)
                Dim szlead1w As Integer = TextRenderer.MeasureText(msg.Substring(0, 4), fnt).Width - szLeadMargin
                ' The letter at index 4 picks its colour: "M" is red, "F" is blue, and any other
                ' character is black. The comparison is case-sensitive.
                If szlead1 = "M" Then

                    Using szLead As SolidBrush = New SolidBrush(Color.Red)
                        e.Graphics.DrawString(szlead1, fnt, szLead, e.Bounds.X + szlead1w, e.Bounds.Y)
                    End Using
                ElseIf szlead1 = "F" Then
                    Using szLead As SolidBrush = New SolidBrush(Color.Blue)
                        e.Graphics.DrawString(szlead1, fnt, szLead, e.Bounds.X + szlead1w, e.Bounds.Y)
                    End Using
                Else
                    Using szLead As SolidBrush = New SolidBrush(Color.Black)
                        e.Graphics.DrawString(szlead1, fnt, szLead, e.Bounds.X + szlead1w, e.Bounds.Y)
                    End Using
                End If


                ' Three characters starting at index 5. The offset measures the first five
                ' characters, so the field starts right after the letter.
                Dim szpid As String = msg.Substring(5, 3)
                Dim szpidW As Integer = TextRenderer.MeasureText(msg.Substring(0, 5), fnt).Width - szLeadMargin
                Using brushszpid As SolidBrush = New SolidBrush(Color.Black)
                    e.Graphics.DrawString(szpid, fnt, brushszpid, e.Bounds.X + szpidW, e.Bounds.Y)
                End Using

                Dim szdate As String = msg.Substring(8, 4)
                Dim szdateW As Integer = TextRenderer.MeasureText(msg.Substring(0, 8), fnt).Width - szLeadMargin
                Using brushszdate As SolidBrush = New SolidBrush(Color.Red)
                    e.Graphics.DrawString(szdate, fnt, brushszdate, e.Bounds.X + szdateW, e.Bounds.Y)
                End Using

                ' Exactly 13 characters, indices 12 to 24. This field ends where the open-ended
                ' blue field begins.
                Dim szcomment As String = msg.Substring(12, 13)
                Dim szcommentW As Integer = TextRenderer.MeasureText(msg.Substring(0, 12), fnt).Width - szLeadMargin
                Using brushszcomment As SolidBrush = New SolidBrush(Color.Black)
                    e.Graphics.DrawString(szcomment, fnt, brushszcomment, e.Bounds.X + szcommentW, e.Bounds.Y)
                End Using

                ' Takes everything from index 25 onward, so this field absorbs any variable-length
                ' tail of the item.
                Dim szpidname As String = msg.Substring(25)
                Dim szpidnameW As Integer = TextRenderer.MeasureText(msg.Substring(0, 25), fnt).Width - szLeadMargin
                Using brushszpidname As SolidBrush = New SolidBrush(Color.Blue)
                    e.Graphics.DrawString(szpidname, fnt, brushszpidname, e.Bounds.X + szpidnameW, e.Bounds.Y)
                End Using


            Else
                ' A disabled list keeps the same white and selected backgrounds, using
                ' AntiqueWhite for selection instead of PeachPuff, and then draws the unsplit item
                ' in gray starting at the left edge.
                If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                    e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
                Else
                    e.Graphics.FillRectangle(Brushes.AntiqueWhite, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
                End If

                e.Graphics.FillRectangle(Brushes.WhiteSmoke, New RectangleF(e.Bounds.X, e.Bounds.Y, 28, e.Bounds.Height))

                Using brush = New SolidBrush(Color.Gray)
                    e.Graphics.DrawString(HScrolledListBox_B.Items.Item(e.Index), fnt, brush, e.Bounds.X, e.Bounds.Y)
                End Using
            End If

            ' The focus rectangle is drawn only for items that passed the length check.
            e.DrawFocusRectangle()
        End If
        ' The regular-style copy of the item font is created on every draw, so it is released here
        ' at the end of each call.
        fnt.Dispose()

    End Sub

    ''' <summary>
    ''' Field layout of an HScrolledListBox_F item: 0–3 code in blue, 4 a single letter, 5–8 in red,
    ''' 9–13 in MediumSeaGreen, and 14 to the end in black.
    ''' </summary>
    Private Sub HscrolledListBox_F_DrawItem(sender As Object, e As DrawItemEventArgs)
        If HScrolledListBox_F.Items.Count <= 0 Or e.Index < 0 Then Return
        e.DrawBackground()
        Dim msg As String = HScrolledListBox_F.Items.Item(e.Index).ToString
        Dim fnt As New System.Drawing.Font(e.Font, FontStyle.Regular)

        ' At 14 characters every fixed field fits, and the final Substring(14) returns an empty
        ' string. Shorter items get only the default background.
        If msg.Length >= 14 Then


            If HScrolledListBox_F.Enabled Then


                If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                    e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
                Else
                    e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
                End If
                e.Graphics.FillRectangle(Brushes.WhiteSmoke, New RectangleF(e.Bounds.X, e.Bounds.Y, 28, e.Bounds.Height))


                Dim szL0Code As String = msg.Substring(0, 4)

                Using brushL0Code As SolidBrush = New SolidBrush(Color.Blue)

                    e.Graphics.DrawString(szL0Code, fnt, brushL0Code, e.Bounds.X, e.Bounds.Y)
                End Using


                Dim szLeadMargin As Integer = 3
                Dim szlead1 As String = msg.Substring(4, 1)
                Dim szlead1w As Integer = TextRenderer.MeasureText(msg.Substring(0, 4), fnt).Width - szLeadMargin
                ' "M" is drawn red, "R" MediumSeaGreen, and anything else black. There is no "F"
                ' case in this list.
                If szlead1 = "M" Then

                    Using szLead As SolidBrush = New SolidBrush(Color.Red)
                        e.Graphics.DrawString(szlead1, fnt, szLead, e.Bounds.X + szlead1w, e.Bounds.Y)
                    End Using
                ElseIf szlead1 = "R" Then

                    Using szLead As SolidBrush = New SolidBrush(Color.MediumSeaGreen)
                        e.Graphics.DrawString(szlead1, fnt, szLead, e.Bounds.X + szlead1w, e.Bounds.Y)
                    End Using
                Else
                    Using szLead As SolidBrush = New SolidBrush(Color.Black)
                        e.Graphics.DrawString(szlead1, fnt, szLead, e.Bounds.X + szlead1w, e.Bounds.Y)
                    End Using
                End If

                ' Four characters from index 5, so this field is one character wider than the
                ' matching three-character field in the _B list. The date-like field that follows
                ' therefore starts at index 9, not 8.
                Dim szpid As String = msg.Substring(5, 4)
                Dim szpidW As Integer = TextRenderer.MeasureText(msg.Substring(0, 5), fnt).Width - szLeadMargin
                Using brushszpid As SolidBrush = New SolidBrush(Color.Red)
                    e.Graphics.DrawString(szpid, fnt, brushszpid, e.Bounds.X + szpidW, e.Bounds.Y)
                End Using

                Dim szdate As String = msg.Substring(9, 5)
                Dim szdateW As Integer = TextRenderer.MeasureText(msg.Substring(0, 9), fnt).Width - szLeadMargin
                Using brushszdate As SolidBrush = New SolidBrush(Color.MediumSeaGreen)
                    e.Graphics.DrawString(szdate, fnt, brushszdate, e.Bounds.X + szdateW, e.Bounds.Y)
                End Using

                ' Everything from index 14 onward, positioned after the measured width of the
                ' first 14 characters.
                Dim szcomment As String = msg.Substring(14)
                Dim szcommentW As Integer = TextRenderer.MeasureText(msg.Substring(0, 14), fnt).Width - szLeadMargin
                Using brushszcomment As SolidBrush = New SolidBrush(Color.Black)
                    e.Graphics.DrawString(szcomment, fnt, brushszcomment, e.Bounds.X + szcommentW, e.Bounds.Y)
                End Using

            Else
                If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                    e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
                Else
                    e.Graphics.FillRectangle(Brushes.AntiqueWhite, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
                End If

                e.Graphics.FillRectangle(Brushes.WhiteSmoke, New RectangleF(e.Bounds.X, e.Bounds.Y, 28, e.Bounds.Height))

                Using brush = New SolidBrush(Color.Gray)
                    e.Graphics.DrawString(HScrolledListBox_F.Items.Item(e.Index), fnt, brush, e.Bounds.X, e.Bounds.Y)
                End Using
            End If

            e.DrawFocusRectangle()
        End If
        fnt.Dispose()
    End Sub

    ''' <summary>
    ''' An HScrolledListBox_L item is split in only two parts: characters 0–3 in MediumSeaGreen and
    ''' the rest in black.
    ''' </summary>
    Private Sub HscrolledListBox_L_DrawItem(sender As Object, e As DrawItemEventArgs)
        If HScrolledListBox_L.Items.Count <= 0 Or e.Index < 0 Then Return
        e.DrawBackground()
        Dim msg As String = HScrolledListBox_L.Items.Item(e.Index).ToString
        Dim fnt As New System.Drawing.Font(e.Font, FontStyle.Regular)

        ' Items must be at least 100 characters long before they are drawn at all, even though
        ' only the first four characters are split off. Shorter items show just the default
        ' background.
        If msg.Length >= 100 Then


            If HScrolledListBox_L.Enabled Then


                If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                    e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
                Else
                    e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
                End If
                e.Graphics.FillRectangle(Brushes.WhiteSmoke, New RectangleF(e.Bounds.X, e.Bounds.Y, 28, e.Bounds.Height))


                Dim szL0Code As String = msg.Substring(0, 4)

                Using brushL0Code As SolidBrush = New SolidBrush(Color.MediumSeaGreen)

                    e.Graphics.DrawString(szL0Code, fnt, brushL0Code, e.Bounds.X, e.Bounds.Y)
                End Using


                Dim szLeadMargin As Integer = 3

                ' Substring with only a start index takes the entire remainder, so long items run
                ' past the right edge of the row.
                Dim szlead1 As String = msg.Substring(4)
                Dim szlead1w As Integer = TextRenderer.MeasureText(msg.Substring(0, 4), fnt).Width - szLeadMargin
                Using szLead As SolidBrush = New SolidBrush(Color.Black)
                    e.Graphics.DrawString(szlead1, fnt, szLead, e.Bounds.X + szlead1w, e.Bounds.Y)
                End Using


            Else
                If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                    e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
                Else
                    e.Graphics.FillRectangle(Brushes.AntiqueWhite, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
                End If

                e.Graphics.FillRectangle(Brushes.WhiteSmoke, New RectangleF(e.Bounds.X, e.Bounds.Y, 28, e.Bounds.Height))

                Using brush = New SolidBrush(Color.Gray)
                    e.Graphics.DrawString(HScrolledListBox_L.Items.Item(e.Index), fnt, brush, e.Bounds.X, e.Bounds.Y)
                End Using
            End If

            e.DrawFocusRectangle()
        End If
        fnt.Dispose()
    End Sub
    ''' <summary>
    ''' An HScrolledListBox_Md item: character 0 in black, characters 1–3 in red, and index 4 to the
    ''' end in black. There is no enabled or selected styling, and no length guard.
    ''' </summary>
    Private Sub HscrolledListBox_Md_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs)
        ' This handler does not check Items.Count. Every item must have at least 4 characters, or
        ' Substring(1, 3) and Substring(0, 4) throw ArgumentOutOfRangeException.
        If e.Index < 0 Then Return

        e.DrawBackground()
        Dim msg As String = HScrolledListBox_Md.Items.Item(e.Index).ToString
        Dim fnt As New System.Drawing.Font(e.Font, FontStyle.Regular)

        ' The fill is one and a half rows tall, so it extends below this item's bounds. It also
        ' paints over DrawBackground, so selected and unselected rows look alike apart from the
        ' focus rectangle.
        e.Graphics.FillRectangle(Brushes.WhiteSmoke, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height * 1.5))


        Dim szPhotoType As String = msg.Substring(0, 1)

        Using brushPhotoType As SolidBrush = New SolidBrush(Color.Black)

            e.Graphics.DrawString(szPhotoType, fnt, brushPhotoType, e.Bounds.X, e.Bounds.Y)
        End Using


        Dim szLeadMargin As Integer = 3

        ' Offset example: if the first character measures 12 pixels, these three characters start
        ' at Bounds.X + 9.
        Dim szPatientType As String = msg.Substring(1, 3)
        Dim szPatientTypew As Integer = TextRenderer.MeasureText(msg.Substring(0, 1), fnt).Width - szLeadMargin

        Using szPTLead As SolidBrush = New SolidBrush(Color.Red)
            e.Graphics.DrawString(szPatientType, fnt, szPTLead, e.Bounds.X + szPatientTypew, e.Bounds.Y)
        End Using

        Dim szcomment As String = msg.Substring(4)
        Dim szcommentW As Integer = TextRenderer.MeasureText(msg.Substring(0, 4), fnt).Width - szLeadMargin
        Using brushszcomment As SolidBrush = New SolidBrush(Color.Black)
            e.Graphics.DrawString(szcomment, fnt, brushszcomment, e.Bounds.X + szcommentW, e.Bounds.Y)
        End Using


        e.DrawFocusRectangle()
        fnt.Dispose()
    End Sub

    ''' <summary>
    ''' An HScrolledListBox_Bd item: 0–7 in black, 8–11 in red, 12–24 in black, and 25 to the end in
    ''' blue. Items need at least 25 characters for every Substring to succeed.
    ''' </summary>
    Private Sub HscrolledListBox_Bd_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs)
        If e.Index < 0 Then Return

        e.DrawBackground()
        Dim msg As String = HScrolledListBox_Bd.Items.Item(e.Index).ToString
        Dim fnt As New System.Drawing.Font(e.Font, FontStyle.Regular)

        e.Graphics.FillRectangle(Brushes.WhiteSmoke, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height * 1.5))

        ' The first field here is eight characters wide, not a four-character code. The later
        ' fields therefore sit at the same indices (12 and 25) as the _B list's last two fields.
        Dim sztimeA As String = msg.Substring(0, 8)

        Using brushtimeA As SolidBrush = New SolidBrush(Color.Black)

            e.Graphics.DrawString(sztimeA, fnt, brushtimeA, e.Bounds.X, e.Bounds.Y)
        End Using

        Dim szLeadMargin As Integer = 3
        Dim szpid As String = msg.Substring(8, 4)
        Dim szpidW As Integer = TextRenderer.MeasureText(msg.Substring(0, 8), fnt).Width - szLeadMargin
        Using brushszpid As SolidBrush = New SolidBrush(Color.Red)
            e.Graphics.DrawString(szpid, fnt, brushszpid, e.Bounds.X + szpidW, e.Bounds.Y)
        End Using

        Dim szcomment As String = msg.Substring(12, 13)
        Dim szcommentW As Integer = TextRenderer.MeasureText(msg.Substring(0, 12), fnt).Width - szLeadMargin
        Using brushszcomment As SolidBrush = New SolidBrush(Color.Black)
            e.Graphics.DrawString(szcomment, fnt, brushszcomment, e.Bounds.X + szcommentW, e.Bounds.Y)
        End Using

        Dim szpidname As String = msg.Substring(25)
        Dim szpidnameW As Integer = TextRenderer.MeasureText(msg.Substring(0, 25), fnt).Width - szLeadMargin
        Using brushszpidname As SolidBrush = New SolidBrush(Color.Blue)
            e.Graphics.DrawString(szpidname, fnt, brushszpidname, e.Bounds.X + szpidnameW, e.Bounds.Y)
        End Using

        e.DrawFocusRectangle()
        fnt.Dispose()
    End Sub
    ''' <summary>
    ''' An HScrolledListBox_Fd item: 0 in black, 1–3 in blue, 4 in black, 5–8 in red, 9–13 in
    ''' MediumSeaGreen, and 14 onward in black. Items need at least 14 characters.
    ''' </summary>
    Private Sub HscrolledListBox_Fd_DrawItem(sender As Object, e As DrawItemEventArgs)
        If e.Index < 0 Then Return


        e.DrawBackground()
        Dim msg As String = HScrolledListBox_Fd.Items.Item(e.Index).ToString
        Dim fnt As New System.Drawing.Font(e.Font, FontStyle.Regular)
        e.Graphics.FillRectangle(Brushes.WhiteSmoke, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height * 1.5))


        Dim szphototype As String = msg.Substring(0, 1)

        Using brushszphototype As SolidBrush = New SolidBrush(Color.Black)

            e.Graphics.DrawString(szphototype, fnt, brushszphototype, e.Bounds.X, e.Bounds.Y)
        End Using


        Dim szLeadMargin As Integer = 3
        Dim szpatienttype As String = msg.Substring(1, 3)
        Dim szpatienttypew As Integer = TextRenderer.MeasureText(msg.Substring(0, 1), fnt).Width - szLeadMargin
        Using brushszpatienttype As SolidBrush = New SolidBrush(Color.Blue)
            e.Graphics.DrawString(szpatienttype, fnt, brushszpatienttype, e.Bounds.X + szpatienttypew, e.Bounds.Y)
        End Using

        ' A single character at index 4, placed after the measured width of the first four
        ' characters. This follows the _F list's letter position, but always in black.
        Dim szL0Code As String = msg.Substring(4, 1)
        Dim szL0Codew As Integer = TextRenderer.MeasureText(msg.Substring(0, 4), fnt).Width - szLeadMargin
        Using brushL0Code As SolidBrush = New SolidBrush(Color.Black)
            e.Graphics.DrawString(szL0Code, fnt, brushL0Code, e.Bounds.X + szL0Codew, e.Bounds.Y)
        End Using


        Dim szpid As String = msg.Substring(5, 4)
        Dim szpidW As Integer = TextRenderer.MeasureText(msg.Substring(0, 5), fnt).Width - szLeadMargin
        Using brushszpid As SolidBrush = New SolidBrush(Color.Red)
            e.Graphics.DrawString(szpid, fnt, brushszpid, e.Bounds.X + szpidW, e.Bounds.Y)
        End Using

        Dim szdate As String = msg.Substring(9, 5)
        Dim szdateW As Integer = TextRenderer.MeasureText(msg.Substring(0, 9), fnt).Width - szLeadMargin
        Using brushszdate As SolidBrush = New SolidBrush(Color.MediumSeaGreen)
            e.Graphics.DrawString(szdate, fnt, brushszdate, e.Bounds.X + szdateW, e.Bounds.Y)
        End Using

        Dim szcomment As String = msg.Substring(14)
        Dim szcommentW As Integer = TextRenderer.MeasureText(msg.Substring(0, 14), fnt).Width - szLeadMargin
        Using brushszcomment As SolidBrush = New SolidBrush(Color.Black)
            e.Graphics.DrawString(szcomment, fnt, brushszcomment, e.Bounds.X + szcommentW, e.Bounds.Y)
        End Using


        e.DrawFocusRectangle()
        fnt.Dispose()
    End Sub

    ''' <summary>
    ''' An HScrolledListBox_Ld item uses the same three-part split as the _Md list (1, 3, then the
    ''' rest), with the middle field in MediumSeaGreen. It needs at least 4 characters.
    ''' </summary>
    Private Sub HscrolledListBox_Ld_DrawItem(sender As Object, e As DrawItemEventArgs)
        If e.Index < 0 Then Return

        e.DrawBackground()
        Dim msg As String = HScrolledListBox_Ld.Items.Item(e.Index).ToString
        Dim fnt As New System.Drawing.Font(e.Font, FontStyle.Regular)

        e.Graphics.FillRectangle(Brushes.WhiteSmoke, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height * 1.5))

        Dim szphototype As String = msg.Substring(0, 1)

        Using brushszphototype As SolidBrush = New SolidBrush(Color.Black)

            e.Graphics.DrawString(szphototype, fnt, brushszphototype, e.Bounds.X, e.Bounds.Y)
        End Using


        Dim szLeadMargin As Integer = 3
        Dim szpatienttype As String = msg.Substring(1, 3)
        Dim szpatienttypew As Integer = TextRenderer.MeasureText(msg.Substring(0, 1), fnt).Width - szLeadMargin
        Using brushszpatienttype As SolidBrush = New SolidBrush(Color.MediumSeaGreen)
            e.Graphics.DrawString(szpatienttype, fnt, brushszpatienttype, e.Bounds.X + szpatienttypew, e.Bounds.Y)
        End Using

        Dim szcommenta As String = msg.Substring(4)
        Dim szcommentaW As Integer = TextRenderer.MeasureText(msg.Substring(0, 4), fnt).Width - szLeadMargin
        Using brushszcommenta As SolidBrush = New SolidBrush(Color.Black)
            e.Graphics.DrawString(szcommenta, fnt, brushszcommenta, e.Bounds.X + szcommentaW, e.Bounds.Y)
        End Using


        e.DrawFocusRectangle()
        fnt.Dispose()
    End Sub


    ''' <summary>
    ''' Shows Form7 528 pixels to the right of this form, with the picture 1_ff00.png from the
    ''' picture folder under the current directory and the text in msg1_ff00.
    ''' </summary>
    Private Sub Label_F_DoubleClick(sender As Object, e As EventArgs)
        ' Form7 is hidden and then shown again, so an already open Form7 is reloaded with the new
        ' content rather than opened a second time.
        Form7.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        ' The position is set explicitly from this form's location, so it applies even though
        ' Form7 is already visible.
        Form7.Location = Me.Location + New Size(528, 0)
        Dim filename = CurDir + "\picture\1_ff00.png"
        If System.IO.File.Exists(filename) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            ' The previous image is captured before being replaced and disposed only afterwards.
            ' This way the PictureBox never holds a disposed image, and each double-click does not
            ' leak the old image.
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(filename)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            ' A second, temporary load of the same file supplies the image's pixel size for the
            ' height calculation. It is disposed when the Using block ends.
            Using fs As New FileStream(filename, FileMode.Open, FileAccess.Read), myImage As Image = Image.FromStream(fs)
                ' The height keeps the image's aspect ratio at the box's current width. For
                ' example, a width of 480 with an 800×600 image gives 480 × 600 / 800 = 360.
                Form7.PictureBox1.Height = Form7.PictureBox1.Width * myImage.Height / myImage.Width
            End Using
        Else
            ' With no picture file, the box collapses to zero height, so Form7's height below
            ' comes from the text box alone.
            Form7.PictureBox1.Height = 0
        End If

        Form7.TextBox1.Text = msg1_ff00
        ' kfrm is set to 1 before Scl7 is called.
        kfrm = 1
        Call Scl7()
        ' The form height is computed after Scl7 returns, from the text box and picture heights at
        ' that point plus 42 pixels.
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub


    Private Sub Label_L_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Same sequence as Label_F_DoubleClick, using 1_l00.png and msg1_l00. It also hides Form9 and
    ''' Form10 first.
    ''' </summary>
    Private Sub Label_L_DoubleClick(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Form7.Show()
        Form7.StartPosition = FormStartPosition.Manual
        Form7.Location = Me.Location + New Size(528, 0)
        Dim filename = CurDir + "\picture\1_l00.png"
        If System.IO.File.Exists(filename) Then
            Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
            Dim oldImg As Image = Form7.PictureBox1.Image
            Form7.PictureBox1.Image = Image.FromFile(filename)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            Using fs As New FileStream(filename, FileMode.Open, FileAccess.Read), myImage As Image = Image.FromStream(fs)
                Form7.PictureBox1.Height = Form7.PictureBox1.Width * myImage.Height / myImage.Width
            End Using
        Else
            Form7.PictureBox1.Height = 0
        End If
        Form7.TextBox1.Text = msg1_l00
        kfrm = 1
        Call Scl7()
        Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
    End Sub
    ''' <summary>
    ''' Draws each ListBox1 item unsplit: black with a PeachPuff selection when enabled, and gray
    ''' with an AntiqueWhite selection when disabled. The Index check is the only guard.
    ''' </summary>
    Private Sub ListBox1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs)
        If e.Index < 0 Then Return
        e.DrawBackground()
        If ListBox1.Enabled = True Then
            If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            Else
                e.Graphics.FillRectangle(Brushes.PeachPuff, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            End If
            Using brush = New SolidBrush(Color.Black)
                ' The brush and font are both in Using blocks, so they are released on every draw
                ' in either branch.
                Using fnt1 = New System.Drawing.Font(e.Font, FontStyle.Regular)
                    e.Graphics.DrawString(ListBox1.Items.Item(e.Index), fnt1, brush, e.Bounds.X, e.Bounds.Y)
                End Using
            End Using

        Else
            If (e.State And DrawItemState.Selected) <> DrawItemState.Selected Then
                e.Graphics.FillRectangle(Brushes.White, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            Else
                e.Graphics.FillRectangle(Brushes.AntiqueWhite, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
            End If
            Using brush = New SolidBrush(Color.Gray)
                Using fnt1 = New System.Drawing.Font(e.Font, FontStyle.Regular)
                    e.Graphics.DrawString(ListBox1.Items.Item(e.Index), fnt1, brush, e.Bounds.X, e.Bounds.Y)
                End Using
            End Using
        End If
        e.DrawFocusRectangle()
    End Sub

    Private Sub NumericUpDown_xy_ValueChanged(sender As Object, e As EventArgs)
    End Sub

End Class
