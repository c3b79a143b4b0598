Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ends the edit mode that Edit_M/B/F/L set up: the Add and Cancel buttons hide, the row
    ''' panels close, and the lists and file commands come back.
    ''' </summary>
    Private Sub Edit_end()
        For Each b As Button In {Add_M0, Add_M1, Add_M2, Cancel_M, Add_B0, Add_B1, Add_B2, Cancel_B,
                                 Add_F0, Add_F1, Add_F2, Cancel_F, Add_L0, Add_L1, Add_L2, Cancel_L}
            b.Visible = False
        Next
        For Each b As Button In {Edit_M, Up_M, Down_M, Rm_M, Edit_B, Up_B, Down_B, Rm_B,
                                 Edit_F, Up_F, Down_F, Rm_F, Edit_L, Up_L, Down_L, Rm_L}
            b.Visible = True
        Next
        For Each c As Control In {Panel_M1, Panel_B1, Panel_F1, Panel_L1}
            c.Enabled = False
        Next
        For Each c As Control In {HScrolledListBox_M, HScrolledListBox_B, HScrolledListBox_F, HScrolledListBox_L,
                                  Button_draw, Button_next, Open, Save, Clear, Transfer, ListBox1}
            c.Enabled = True
        Next
    End Sub

    ''' <summary>
    ''' M row: km(4), check(1), 3 blanks, Name(8), ko(4), then the values of M3, M4 and M5 (10
    ''' each). A blank name means the values are given directly. Read back by
    ''' HScrolledListBox_M_SelectedIndexChanged.
    ''' </summary>
    Function Row_M(k As Integer) As String
        Dim nm As String = ""
        If RadioButton_M1.Checked Then nm = CStr(ListBox_M1.SelectedItem)
        If RadioButton_M2.Checked Then
            If ListBox_M2.SelectedIndex < 0 Then
                MessageBox.Show(msg1_c06, "Caution", MessageBoxButtons.OK)
                Return ""
            End If
            nm = CStr(ListBox_M2.SelectedItem)
        End If
        Return k.ToString.PadLeft(4) + "    " + nm.PadLeft(8) + Math.Max(ListBox_M3.SelectedIndex, 0).ToString.PadLeft(4) +
            Fmt(TextBox_M3, 10) + Fmt(TextBox_M4, 10) + Fmt(TextBox_M5, 10)
    End Function

    ''' <summary>
    ''' B row: kb(4), check(1), kl(3), km(4), kp(4), tk(9), then one 5-wide kf field per line of
    ''' TextBox_B. Read back by HScrolledListBox_B_SelectedIndexChanged.
    ''' </summary>
    Function Row_B(k As Integer) As String
        Dim s As String = k.ToString.PadLeft(4) + " " + Math.Max(ListBox_B1.SelectedIndex, 0).ToString.PadLeft(3) +
            CInt(NumericUpDown_B.Text).ToString.PadLeft(4) + CInt(NumericUpDown_Bp.Text).ToString.PadLeft(4) + Fmt(TextBox_B1, 9)
        For Each t As String In TextBox_B.Lines
            If t.Trim <> "" Then s += CInt(t).ToString.PadLeft(5)
        Next
        Return s
    End Function

    ''' <summary>
    ''' The kd and kt fields shared by F and L rows: kd 0 takes the shape (negative when reversed),
    ''' kd 1 (-1 when reversed) the sub.dat block chosen in ListBox_F2/L2.
    ''' </summary>
    Function Row_kd(kd As ListBox, kt As ListBox, blk As ListBox, rev As CheckBox) As String
        Dim sg As Integer = If(rev.Checked, -1, 1)
        If kd.SelectedIndex = 1 Then
            If blk.SelectedIndex < 0 Then
                MessageBox.Show(msg1_c05, "Caution", MessageBoxButtons.OK)
                Return ""
            End If
            Return sg.ToString.PadLeft(3) + CInt(blk.SelectedItem).ToString.PadLeft(5)
        End If
        Return "  0" + (sg * Math.Max(kt.SelectedIndex, 0)).ToString.PadLeft(5)
    End Function

    ''' <summary>
    ''' F row: kf(4), check(1), km(4), kr(5), kd(3), kt(5), ps(8), then F2 to F9 (10 each). Read
    ''' back by HScrolledListBox_F_SelectedIndexChanged.
    ''' </summary>
    Function Row_F(k As Integer) As String
        Dim s As String = Row_kd(ListBox_F1, ListBox_F4, ListBox_F2, CheckBox_F)
        If s = "" Then Return ""
        s = k.ToString.PadLeft(4) + CInt(NumericUpDown_F.Text).ToString.PadLeft(5) + CInt(TextBox_F.Text).ToString.PadLeft(5) + s +
            CSng(TextBox_F1.Text).ToString("###0.0##").PadLeft(8)
        For Each t As TextBox In {TextBox_F2, TextBox_F3, TextBox_F4, TextBox_F5, TextBox_F6, TextBox_F7, TextBox_F8, TextBox_F9}
            s += Fmt(t, 10)
        Next
        Return s
    End Function

    ''' <summary>
    ''' L row: kr(4), check(1), 9 blanks, kd(3), kt(5), ps(8), then L2 to L8 (10 each). Read back
    ''' by HScrolledListBox_L_SelectedIndexChanged.
    ''' </summary>
    Function Row_L(k As Integer) As String
        Dim s As String = Row_kd(ListBox_L1, ListBox_L4, ListBox_L2, CheckBox_L)
        If s = "" Then Return ""
        s = k.ToString.PadLeft(4) + Space(10) + s + CSng(TextBox_L1.Text).ToString("###0.0##").PadLeft(8)
        For Each t As TextBox In {TextBox_L2, TextBox_L3, TextBox_L4, TextBox_L5, TextBox_L6, TextBox_L7, TextBox_L8}
            s += Fmt(t, 10)
        Next
        Return s
    End Function

    Function Fmt(t As TextBox, w As Integer) As String
        Return CSng(t.Text).ToString("##0.0###").PadLeft(w)
    End Function

    ''' <summary>
    ''' Add_X0 overwrites the selected row, Add_X1 inserts above it and Add_X2 below it. With no
    ''' row selected (an empty list), the row goes to the top, or to the end for Add_X2. A value
    ''' that isn't a number shows the list's format message and leaves the edit open.
    ''' </summary>
    Private Sub Add_Click(sender As Object, e As EventArgs) Handles Add_M0.Click, Add_M1.Click, Add_M2.Click,
        Add_B0.Click, Add_B1.Click, Add_B2.Click, Add_F0.Click, Add_F1.Click, Add_F2.Click, Add_L0.Click, Add_L1.Click, Add_L2.Click
        Dim nm As String = CType(sender, Button).Name
        Dim lb As ListBox = {HScrolledListBox_M, HScrolledListBox_B, HScrolledListBox_F, HScrolledListBox_L}("MBFL".IndexOf(nm(4)))
        Dim md As Integer = CInt(nm.Substring(5))
        Dim i As Integer = lb.SelectedIndex
        If i < 0 Then
            i = If(md = 2, lb.Items.Count, 0)
        ElseIf md = 2 Then
            i = i + 1
        End If
        Dim row As String
        Try
            If lb Is HScrolledListBox_M Then row = Row_M(i + 1)
            If lb Is HScrolledListBox_B Then row = Row_B(i + 1)
            If lb Is HScrolledListBox_F Then row = Row_F(i + 1)
            If lb Is HScrolledListBox_L Then row = Row_L(i + 1)
        Catch ex As InvalidCastException
            MessageBox.Show({msg1_c12, msg1_c13, msg1_c14, msg1_c15}("MBFL".IndexOf(nm(4))), "Caution", MessageBoxButtons.OK)
            Exit Sub
        End Try
        If row = "" Then Exit Sub
        Strct()
        If md = 0 And lb.SelectedIndex >= 0 Then lb.Items(i) = row Else lb.Items.Insert(i, row)
        Edit_end()
        Check_M()
        Check_B()
        Check_F()
        Check_L()
        Check_F()
        Check_M()
        ' Selecting the row again reads it back into the panel.
        lb.SelectedIndex = -1
        lb.SelectedIndex = i
        kcg = 1
        Undo.Visible = True
        Button_draw.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    ''' <summary>
    ''' Leaves the edit without a change; the selected row is read again into the panel.
    ''' </summary>
    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles Cancel_M.Click, Cancel_B.Click, Cancel_F.Click, Cancel_L.Click
        Edit_end()
        If sender Is Cancel_M Then HScrolledListBox_M_SelectedIndexChanged(Me, EventArgs.Empty)
        If sender Is Cancel_B Then HScrolledListBox_B_SelectedIndexChanged(Me, EventArgs.Empty)
        If sender Is Cancel_F Then HScrolledListBox_F_SelectedIndexChanged(Me, EventArgs.Empty)
        If sender Is Cancel_L Then HScrolledListBox_L_SelectedIndexChanged(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Moves the selected M row. With "aligned", the M numbers in B (offset 8) and F (offset 5)
    ''' rows that refer to the two rows trade places, as Up_F/Down_F do for F numbers in B.
    ''' </summary>
    Private Sub Up_M_Click(sender As Object, e As EventArgs) Handles Up_M.Click
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        If HScrolledListBox_M.SelectedIndex <= 0 Then Exit Sub
        M_move(HScrolledListBox_M.SelectedIndex - 1)
    End Sub

    Private Sub Down_M_Click(sender As Object, e As EventArgs) Handles Down_M.Click
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        If HScrolledListBox_M.Items.Count <= 0 Or HScrolledListBox_M.SelectedIndex < 0 Or
        HScrolledListBox_M.SelectedIndex = HScrolledListBox_M.Items.Count - 1 Then Exit Sub
        M_move(HScrolledListBox_M.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Swaps the M rows at K and K + 1 (numbers K + 1 and K + 2) and keeps the moved row selected.
    ''' </summary>
    Private Sub M_move(K As Integer)
        Dim up As Boolean = HScrolledListBox_M.SelectedIndex > K
        Strct()
        Dim A As String = HScrolledListBox_M.Items(K)
        HScrolledListBox_M.Items(K) = HScrolledListBox_M.Items(K + 1)
        HScrolledListBox_M.Items(K + 1) = A
        If CheckBox3.Checked Then
            Dim S As String, N As Integer
            For Each lb As ListBox In {HScrolledListBox_B, HScrolledListBox_F}
                Dim p As Integer = If(lb Is HScrolledListBox_B, 8, 5)
                For II As Integer = 0 To lb.Items.Count - 1
                    S = CStr(lb.Items(II))
                    ' "c" rows of B hold no M number.
                    If S.Length < p + 4 Then Continue For
                    N = CInt(S.Substring(p, 4))
                    If N = K + 1 Then lb.Items(II) = Rpl(S, p, 4, (K + 2).ToString.PadLeft(4))
                    If N = K + 2 Then lb.Items(II) = Rpl(S, p, 4, (K + 1).ToString.PadLeft(4))
                Next
            Next
        End If
        Check_M()
        Check_B()
        Check_F()
        Check_M()
        HScrolledListBox_M.SelectedIndex = If(up, K, K + 1)
        kcg = 1
        Undo.Visible = True
    End Sub

    ''' <summary>
    ''' Puts back the rows of the snapshot taken before the last change.
    ''' </summary>
    Private Sub Undo_Click(sender As Object, e As EventArgs) Handles Undo.Click
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Strct_undo()
        kcg = 1
        Undo.Visible = False
        Button_draw.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

    ''' <summary>
    ''' Clears the four lists. Undo brings them back.
    ''' </summary>
    Private Sub Clear_Click(sender As Object, e As EventArgs) Handles Clear.Click
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Strct()
        HScrolledListBox_M.Items.Clear()
        HScrolledListBox_B.Items.Clear()
        HScrolledListBox_F.Items.Clear()
        HScrolledListBox_L.Items.Clear()
        kcg = 1
        Undo.Visible = True
        Button_draw.BackColor = Color.FromArgb(255, 192, 192)
    End Sub

End Class
