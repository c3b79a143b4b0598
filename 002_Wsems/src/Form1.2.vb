' Click handlers that move entries up or down, or remove them, in four linked list boxes, M, B, F
' and L, whose text rows point to one another by 1-based position numbers held in fixed-width
' columns. A B row holds a 4-wide M number at column 8 and a run of 5-wide F numbers from column
' 25; an F row holds a 4-wide M number at column 5 and a 5-wide L number at column 9. Each handler
' hides Form7, Form9 and Form10 and calls Strct before changing the list. Only when CheckBox3 is
' ticked does it rewrite the dependent references through Rpl. It then runs a sequence of Check_
' routines, sets kcg to 1 and shows Undo.
Imports System.Drawing.Imaging
Imports System.Math
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes the selected M row; with CheckBox3 ticked, it renumbers the M references held in the
    ''' B and F rows.
    ''' </summary>
    Private Sub Rm_M_Click(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        'Check ว่าถ้าไม่มีระบบแถว Return เลย
        If HScrolledListBox_M.Items.Count <= 0 Or HScrolledListBox_M.SelectedIndex < 0 Then Exit Sub
        ' Strct is called after the guard and before any list change, as in every handler here.
        Strct()
        ' K + 2 is the removed row's 1-based number: selecting index 2 gives K = 1, so rows
        ' referencing M number 3 are the ones affected.
        Dim K As Integer = HScrolledListBox_M.SelectedIndex - 1
        ' Selection afterwards falls on the previous row, or on row 0 when the first row was
        ' removed.
        Dim N As Integer = Math.Max(HScrolledListBox_M.SelectedIndex - 1, 0)

        HScrolledListBox_M.Items.RemoveAt(HScrolledListBox_M.SelectedIndex)

        If CheckBox3.Checked Then ' ถ้าเปลี่ยน Index เลข ให้ Update ใน Box M B F ให้ลดเลขไปด้วย
            Dim S As String, SerchText As String, Replc As String, XStr As String
            For II As Integer = 0 To HScrolledListBox_B.Items.Count - 1
                S = CStr(HScrolledListBox_B.Items(II))
                ' Rows that are exactly "c" carry no M number and would fail the Substring and
                ' CInt below.
                If S = "c" Then Continue For
                SerchText = S.Substring(8, 4)
                ' Example with 5 rows, removing number 3 (K = 1): Count is 4 after removal, so
                ' references to 3 become 5 (Count + 1), 4 becomes 3 and 5 becomes 4.
                If CInt(SerchText) = K + 2 Then
                    Replc = (HScrolledListBox_M.Items.Count + 1).ToString.PadLeft(4)
                    XStr = Rpl(S, 8, 4, Replc)
                    HScrolledListBox_B.Items(II) = XStr
                ElseIf CInt(SerchText) > K + 2 Then
                    ' PadLeft(4) keeps the field 4 wide so later columns stay aligned; a value
                    ' wider than 4 digits would lengthen the row.
                    Replc = (CInt(SerchText) - 1).ToString.PadLeft(4)
                    XStr = Rpl(S, 8, 4, Replc)
                    HScrolledListBox_B.Items(II) = XStr
                End If
            Next
            For II As Integer = 0 To HScrolledListBox_F.Items.Count - 1
                S = CStr(HScrolledListBox_F.Items(II))
                ' F rows keep their M number at columns 5 to 8 and get the same treatment as the B
                ' rows, but with no "c" skip.
                SerchText = S.Substring(5, 4)
                If CInt(SerchText) = K + 2 Then
                    Replc = (HScrolledListBox_M.Items.Count + 1).ToString.PadLeft(4)
                    XStr = Rpl(S, 5, 4, Replc)
                    HScrolledListBox_F.Items(II) = XStr
                ElseIf CInt(SerchText) > K + 2 Then
                    Replc = (CInt(SerchText) - 1).ToString.PadLeft(4)
                    XStr = Rpl(S, 5, 4, Replc)
                    HScrolledListBox_F.Items(II) = XStr
                End If
            Next

        End If

        ' The checks run only after all references are rewritten, so they see the renumbered rows;
        ' F and M are each checked twice in this order.
        Check_M()
        Check_B()
        Check_F()
        Check_L()
        Check_F()
        Check_M()
        ' kcg = 1 is set after every successful change in this file.
        kcg = 1
        ' Reselecting is skipped when the list is now empty, because setting index 0 on an empty
        ' list would throw.
        If HScrolledListBox_M.Items.Count > 0 Then HScrolledListBox_M.SelectedIndex = N
        Undo.Visible = True
    End Sub

    ''' <summary>
    ''' Replaces length characters at start with newstr and returns the spliced string. Every caller
    ''' passes a value padded to length, so columns stay fixed while the number fits. Substring
    ''' throws ArgumentOutOfRangeException if start + length passes the end of str.
    ''' </summary>
    Function Rpl(str As String, start As Integer, length As Integer, newstr As String) As String
        Dim SS As String
        SS = str.Substring(0, start) + newstr + str.Substring(start + length)
        Return SS
    End Function

    ''' <summary>
    ''' Swaps the selected B row with the one above. No other list stores B positions in this file,
    ''' so nothing is renumbered.
    ''' </summary>
    Private Sub Up_B_Click(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        ' Also catches "no selection", because SelectedIndex is -1 then.
        If HScrolledListBox_B.SelectedIndex <= 0 Then Exit Sub
        Strct()
        Dim A As String, B As String
        ' Items returns Object; the assignment converts it to String implicitly.
        A = HScrolledListBox_B.Items(HScrolledListBox_B.SelectedIndex - 1)
        B = HScrolledListBox_B.Items(HScrolledListBox_B.SelectedIndex)

        HScrolledListBox_B.Items(HScrolledListBox_B.SelectedIndex - 1) = B
        HScrolledListBox_B.Items(HScrolledListBox_B.SelectedIndex) = A


        ' Selection follows the moved row.
        HScrolledListBox_B.SelectedIndex = HScrolledListBox_B.SelectedIndex - 1
        ' K is saved so the same row is selected again after Check_B runs.
        Dim K As Integer = HScrolledListBox_B.SelectedIndex
        Check_B()
        HScrolledListBox_B.SelectedIndex = K
        kcg = 1
        Undo.Visible = True
    End Sub

    ''' <summary>
    ''' Swaps the selected B row with the one below. The guard rejects an empty list, no selection
    ''' and the last row.
    ''' </summary>
    Private Sub Down_B_Click(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        If HScrolledListBox_B.Items.Count <= 0 Or HScrolledListBox_B.SelectedIndex < 0 Or
        HScrolledListBox_B.SelectedIndex = HScrolledListBox_B.Items.Count - 1 Then Exit Sub

        Strct()
        Dim A As String, B As String
        A = HScrolledListBox_B.Items(HScrolledListBox_B.SelectedIndex)
        B = HScrolledListBox_B.Items(HScrolledListBox_B.SelectedIndex + 1)

        HScrolledListBox_B.Items(HScrolledListBox_B.SelectedIndex) = B
        HScrolledListBox_B.Items(HScrolledListBox_B.SelectedIndex + 1) = A


        HScrolledListBox_B.SelectedIndex = HScrolledListBox_B.SelectedIndex + 1
        Dim K As Integer = HScrolledListBox_B.SelectedIndex
        Check_B()
        HScrolledListBox_B.SelectedIndex = K
        kcg = 1
        Undo.Visible = True
    End Sub

    ''' <summary>
    ''' Removes the selected B row and rewrites no references. The checks then run with B first,
    ''' followed by M, F, L, F, M.
    ''' </summary>
    Private Sub Rm_B_Click(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        'Check ว่าถ้าไม่มีระบบแถว Return เลย
        If HScrolledListBox_B.Items.Count <= 0 Or HScrolledListBox_B.SelectedIndex < 0 Then Exit Sub
        Strct()
        Dim N As Integer = Math.Max(HScrolledListBox_B.SelectedIndex - 1, 0)
        HScrolledListBox_B.Items.RemoveAt(HScrolledListBox_B.SelectedIndex)
        Check_B()
        If HScrolledListBox_B.Items.Count > 0 Then HScrolledListBox_B.SelectedIndex = N
        Check_M()
        Check_F()
        Check_L()
        Check_F()
        Check_M()
        kcg = 1
        Undo.Visible = True
    End Sub

    ''' <summary>
    ''' Moves the selected F row up; with CheckBox3 ticked, it swaps the F numbers stored in the B
    ''' rows so they still point at the same rows.
    ''' </summary>
    Private Sub Up_F_Click(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        If HScrolledListBox_F.SelectedIndex <= 0 Then Exit Sub
        Strct()
        Dim A As String, B As String
        A = HScrolledListBox_F.Items(HScrolledListBox_F.SelectedIndex - 1)
        B = HScrolledListBox_F.Items(HScrolledListBox_F.SelectedIndex)

        HScrolledListBox_F.Items(HScrolledListBox_F.SelectedIndex - 1) = B
        HScrolledListBox_F.Items(HScrolledListBox_F.SelectedIndex) = A

        HScrolledListBox_F.SelectedIndex = HScrolledListBox_F.SelectedIndex - 1
        ' K is the new index. The moved row's number changes from K + 2 to K + 1, and its
        ' neighbour's number goes from K + 1 to K + 2.
        Dim K As Integer = HScrolledListBox_F.SelectedIndex

        If CheckBox3.Checked Then ' ถ้าเปลี่ยน Index เลข ให้ Update ใน Box B ให้ลดเลขไปด้วย
            Dim S As String, SerchText As String, Replc As String, XStr As String
            For II As Integer = 0 To HScrolledListBox_B.Items.Count - 1
                ' A B row can hold up to 101 F-number slots, each 5 wide, starting at column 25.
                For JJ As Integer = 0 To 100
                    Try
                        S = HScrolledListBox_B.Items(II)
                        SerchText = S.Substring(25 + 5 * JJ, 5)
                        ' A blank slot marks the end of that row's F numbers.
                        If SerchText.Trim = "" Then Exit For
                        ' Zero or negative slots are left untouched.
                        If CInt(SerchText) > 0 Then
                            ' Example: moving index 3 (number 4) up gives K = 2, so 3 becomes 4
                            ' and 4 becomes 3. The ElseIf keeps a slot from being swapped twice.
                            If CInt(SerchText) = K + 1 Then
                                Replc = (K + 2).ToString.PadLeft(5) ' เอาเลขมาบวก 1
                                XStr = Rpl(S, 25 + 5 * JJ, 5, Replc)
                                HScrolledListBox_B.Items(II) = XStr
                            ElseIf CInt(SerchText) = K + 2 Then
                                Replc = (K + 1).ToString.PadLeft(5) ' เอาเลขมาลบ 1
                                XStr = Rpl(S, 25 + 5 * JJ, 5, Replc)
                                HScrolledListBox_B.Items(II) = XStr
                            End If
                        End If
                    Catch ex As ArgumentOutOfRangeException
                        Exit For
                    End Try
                Next

            Next
        End If

        Check_F()
        Check_B()
        Check_F()

        ' Restores the selection to the moved row after the checks.
        HScrolledListBox_F.SelectedIndex = K
        kcg = 1
        Undo.Visible = True
    End Sub

    ''' <summary>
    ''' Moves the selected F row down and swaps the matching F numbers in the B rows, mirroring
    ''' Up_F_Click.
    ''' </summary>
    Private Sub Down_F_Click(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        If HScrolledListBox_F.Items.Count <= 0 Or HScrolledListBox_F.SelectedIndex < 0 Or
        HScrolledListBox_F.SelectedIndex = HScrolledListBox_F.Items.Count - 1 Then Exit Sub

        Strct()
        Dim A As String, B As String
        A = HScrolledListBox_F.Items(HScrolledListBox_F.SelectedIndex)
        B = HScrolledListBox_F.Items(HScrolledListBox_F.SelectedIndex + 1)

        HScrolledListBox_F.Items(HScrolledListBox_F.SelectedIndex) = B
        HScrolledListBox_F.Items(HScrolledListBox_F.SelectedIndex + 1) = A

        HScrolledListBox_F.SelectedIndex = HScrolledListBox_F.SelectedIndex + 1
        ' K is the new index. The moved row's number goes from K to K + 1, and its neighbour's
        ' goes from K + 1 to K.
        Dim K As Integer = HScrolledListBox_F.SelectedIndex

        If CheckBox3.Checked Then ' ถ้าเปลี่ยน Index เลข ให้ Update ใน Box B ให้ลดเลขไปด้วย
            Dim S As String, SerchText As String, Replc As String, XStr As String
            For II As Integer = 0 To HScrolledListBox_B.Items.Count - 1
                For JJ As Integer = 0 To 100
                    Try
                        S = HScrolledListBox_B.Items(II)
                        SerchText = S.Substring(25 + 5 * JJ, 5)
                        If SerchText.Trim = "" Then Exit For
                        If CInt(SerchText) > 0 Then
                            ' Example: moving index 1 (number 2) down gives K = 2, so 2 becomes 3
                            ' and 3 becomes 2.
                            If CInt(SerchText) = K + 0 Then
                                Replc = (K + 1).ToString.PadLeft(5) ' เอาเลขมาบวก 1
                                XStr = Rpl(S, 25 + 5 * JJ, 5, Replc)
                                HScrolledListBox_B.Items(II) = XStr
                            ElseIf CInt(SerchText) = K + 1 Then
                                Replc = (K + 0).ToString.PadLeft(5) ' เอาเลขมาลบ 1
                                XStr = Rpl(S, 25 + 5 * JJ, 5, Replc)
                                HScrolledListBox_B.Items(II) = XStr
                            End If
                        End If
                    Catch ex As ArgumentOutOfRangeException
                        Exit For
                    End Try
                Next

            Next
        End If

        Check_F()
        Check_B()
        Check_F()

        HScrolledListBox_F.SelectedIndex = K
        kcg = 1
        Undo.Visible = True
    End Sub

    ''' <summary>
    ''' Removes the selected F row; with CheckBox3 ticked, it renumbers the F slots in the B rows
    ''' the same way Rm_M_Click renumbers M references.
    ''' </summary>
    Private Sub Rm_F_Click(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        'Check ว่าถ้าไม่มีระบบแถว Return เลย
        If HScrolledListBox_F.Items.Count <= 0 Or HScrolledListBox_F.SelectedIndex < 0 Then Exit Sub


        Strct()
        ' K + 2 is the removed row's 1-based number, which matches the slot values in the B rows.
        Dim K As Integer = HScrolledListBox_F.SelectedIndex - 1
        Dim N As Integer = Math.Max(HScrolledListBox_F.SelectedIndex - 1, 0)

        HScrolledListBox_F.Items.RemoveAt(HScrolledListBox_F.SelectedIndex)

        If CheckBox3.Checked Then ' ถ้าเปลี่ยน Index เลข ให้ Update ใน Box B ให้ลดเลขไปด้วย
            Dim S As String, SerchText As String, Replc As String, XStr As String
            For II As Integer = 0 To HScrolledListBox_B.Items.Count - 1
                For JJ As Integer = 0 To 100
                    Try
                        S = HScrolledListBox_B.Items(II)
                        SerchText = S.Substring(25 + 5 * JJ, 5)
                        If SerchText.Trim = "" Then Exit For
                        ' Example with 4 F rows, removing index 1 (number 2, K = 0): Count becomes
                        ' 3, slots equal to 2 become 4, 3 becomes 2 and 4 becomes 3.
                        If CInt(SerchText) = K + 2 Then
                            Replc = (HScrolledListBox_F.Items.Count + 1).ToString.PadLeft(5)
                            XStr = Rpl(S, 25 + 5 * JJ, 5, Replc)
                            HScrolledListBox_B.Items(II) = XStr
                        ElseIf CInt(SerchText) > K + 2 Then
                            Replc = (CInt(SerchText) - 1).ToString.PadLeft(5)
                            XStr = Rpl(S, 25 + 5 * JJ, 5, Replc)
                            HScrolledListBox_B.Items(II) = XStr
                        End If
                    Catch ex As ArgumentOutOfRangeException
                        ' Running past the end of a short row ends the slot scan for that row.
                        Exit For
                    End Try
                Next

            Next

        End If
        Check_M()
        Check_B()
        Check_F()
        Check_L()
        Check_F()
        Check_M()
        kcg = 1
        ' Reselection is guarded against an empty list, as in the other remove handlers.
        If HScrolledListBox_F.Items.Count > 0 Then HScrolledListBox_F.SelectedIndex = N
        Undo.Visible = True
    End Sub

    ''' <summary>
    ''' Moves the selected L row up; with CheckBox3 ticked, it swaps the L numbers held at columns 9
    ''' to 13 of the F rows.
    ''' </summary>
    Private Sub Up_L_Click(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        If HScrolledListBox_L.SelectedIndex <= 0 Then Exit Sub
        Strct()
        Dim A As String, B As String
        A = HScrolledListBox_L.Items(HScrolledListBox_L.SelectedIndex - 1)
        B = HScrolledListBox_L.Items(HScrolledListBox_L.SelectedIndex)

        HScrolledListBox_L.Items(HScrolledListBox_L.SelectedIndex - 1) = B
        HScrolledListBox_L.Items(HScrolledListBox_L.SelectedIndex) = A

        HScrolledListBox_L.SelectedIndex = HScrolledListBox_L.SelectedIndex - 1
        Dim K As Integer = HScrolledListBox_L.SelectedIndex

        If CheckBox3.Checked Then ' ถ้าเปลี่ยน Index เลข ให้ Update ใน Box F ให้ลดเลขไปด้วย
            Dim S As String, SerchText As String, Replc As String, XStr As String
            For II As Integer = 0 To HScrolledListBox_F.Items.Count - 1
                S = HScrolledListBox_F.Items(II)
                ' Each F row has a single L field, so no inner slot loop is needed.
                SerchText = S.Substring(9, 5)
                If CInt(SerchText) > 0 Then
                    ' Example: moving index 2 (number 3) up gives K = 1, so F rows pointing at 2
                    ' become 3 and those pointing at 3 become 2.
                    If CInt(SerchText) = K + 1 Then
                        Replc = (K + 2).ToString.PadLeft(5)
                        XStr = Rpl(S, 9, 5, Replc)
                        HScrolledListBox_F.Items(II) = XStr
                    ElseIf CInt(SerchText) = K + 2 Then
                        Replc = (K + 1).ToString.PadLeft(5)
                        XStr = Rpl(S, 9, 5, Replc)
                        HScrolledListBox_F.Items(II) = XStr
                    End If
                End If
            Next
        End If

        ' Only L and F are checked after an L move, L first and last.
        Check_L()
        Check_F()
        Check_L()

        HScrolledListBox_L.SelectedIndex = K
        kcg = 1
        Undo.Visible = True
    End Sub

    ''' <summary>
    ''' Moves the selected L row down and swaps the matching L numbers in the F rows.
    ''' </summary>
    Private Sub Down_L_Click(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        If HScrolledListBox_L.Items.Count <= 0 Or HScrolledListBox_L.SelectedIndex < 0 Or
        HScrolledListBox_L.SelectedIndex = HScrolledListBox_L.Items.Count - 1 Then Exit Sub

        Strct()
        Dim A As String, B As String
        A = HScrolledListBox_L.Items(HScrolledListBox_L.SelectedIndex)
        B = HScrolledListBox_L.Items(HScrolledListBox_L.SelectedIndex + 1)

        HScrolledListBox_L.Items(HScrolledListBox_L.SelectedIndex) = B
        HScrolledListBox_L.Items(HScrolledListBox_L.SelectedIndex + 1) = A

        HScrolledListBox_L.SelectedIndex = HScrolledListBox_L.SelectedIndex + 1
        Dim K As Integer = HScrolledListBox_L.SelectedIndex

        If CheckBox3.Checked Then ' ถ้าเปลี่ยน Index เลข ให้ Update ใน Box F ให้ลดเลขไปด้วย
            Dim S As String, SerchText As String, Replc As String, XStr As String
            For II As Integer = 0 To HScrolledListBox_F.Items.Count - 1
                S = HScrolledListBox_F.Items(II)
                SerchText = S.Substring(9, 5)
                If CInt(SerchText) > 0 Then
                    ' After the move K is the new index. Example: index 0 (number 1) moving down
                    ' gives K = 1, so 1 becomes 2 and 2 becomes 1.
                    If CInt(SerchText) = K + 0 Then
                        Replc = (K + 1).ToString.PadLeft(5)
                        XStr = Rpl(S, 9, 5, Replc)
                        HScrolledListBox_F.Items(II) = XStr
                    ElseIf CInt(SerchText) = K + 1 Then
                        Replc = (K + 0).ToString.PadLeft(5)
                        XStr = Rpl(S, 9, 5, Replc)
                        HScrolledListBox_F.Items(II) = XStr
                    End If
                End If
            Next
        End If

        Check_L()
        Check_F()
        Check_L()

        HScrolledListBox_L.SelectedIndex = K
        kcg = 1
        Undo.Visible = True
    End Sub

    ''' <summary>
    ''' Removes the selected L row; with CheckBox3 ticked, it renumbers the L field of the F rows.
    ''' </summary>
    Private Sub Rm_L_Click(sender As Object, e As EventArgs)
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        'Check ว่าถ้าไม่มีระบบเลเยอร์ Return เลย
        If HScrolledListBox_L.Items.Count <= 0 Or HScrolledListBox_L.SelectedIndex < 0 Then Exit Sub
        Strct()
        Dim K As Integer = HScrolledListBox_L.SelectedIndex - 1
        Dim N As Integer = Math.Max(HScrolledListBox_L.SelectedIndex - 1, 0)

        HScrolledListBox_L.Items.RemoveAt(HScrolledListBox_L.SelectedIndex)

        If CheckBox3.Checked Then ' ถ้าเปลี่ยน Index เลข ให้ Update ใน Box F ให้ลดเลขไปด้วย
            Dim S As String, SerchText As String, Replc As String, XStr As String
            For II As Integer = 0 To HScrolledListBox_F.Items.Count - 1
                S = HScrolledListBox_F.Items(II)
                SerchText = S.Substring(9, 5)
                ' Example with 3 L rows, removing index 0 (number 1, K = -1): Count becomes 2,
                ' references to 1 become 3, 2 becomes 1 and 3 becomes 2.
                If CInt(SerchText) = K + 2 Then
                    Replc = (HScrolledListBox_L.Items.Count + 1).ToString.PadLeft(5)
                    XStr = Rpl(S, 9, 5, Replc)
                    HScrolledListBox_F.Items(II) = XStr
                ElseIf CInt(SerchText) > K + 2 Then
                    Replc = (CInt(SerchText) - 1).ToString.PadLeft(5)
                    XStr = Rpl(S, 9, 5, Replc)
                    HScrolledListBox_F.Items(II) = XStr
                End If
            Next
        End If

        Check_L()
        Check_F()
        Check_L()

        ' Selection moves to the previous row, or to row 0 when the first row was removed.
        If HScrolledListBox_L.Items.Count > 0 Then HScrolledListBox_L.SelectedIndex = N
        kcg = 1
        Undo.Visible = True
    End Sub
End Class
