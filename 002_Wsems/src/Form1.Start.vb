Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The program's start. The handlers of the other parts of Form1 have no Handles clause: they
    ''' are joined here, after InitializeComponent, so the designer's settings don't fire them while
    ''' the form is being built.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Each handler is joined once. A handler joined twice to one event runs twice for each
        ' event, so a new AddHandler line must not repeat another line here or a Handles clause
        ' elsewhere in Form1.
        AddHandler Button_F2.Click, AddressOf Button_F2_Click
        ' The restriction rows' sub.dat button: ListBox_L2 holds the same block numbers as ListBox_F2.
        AddHandler Button_L2.Click, AddressOf Button_F2_Click
        ' Only the M2 button is joined here. Up_M, Down_M, Add, Cancel, Undo, Clear, Open, Save,
        ' Button_draw, Button_next, Button_exit, CheckBox1 and ListBox2 use Handles clauses on
        ' their own subs, so they don't appear in this list.
        AddHandler Button_M2.Click, AddressOf Button_M2_Click
        AddHandler CheckBox_F.CheckedChanged, AddressOf CheckBox_F_CheckedChanged
        AddHandler CheckBox_L.CheckedChanged, AddressOf CheckBox_L_CheckedChanged
        ' Down_M isn't here because Down_M_Click has its own Handles clause. Down_B, Down_F and
        ' Down_L have none, so this is the only place they get joined.
        AddHandler Down_B.Click, AddressOf Down_B_Click
        AddHandler Down_F.Click, AddressOf Down_F_Click
        AddHandler Down_L.Click, AddressOf Down_L_Click
        AddHandler Edit_B.Click, AddressOf Edit_B_Click
        AddHandler Edit_F.Click, AddressOf Edit_F_Click
        AddHandler Edit_L.Click, AddressOf Edit_L_Click
        AddHandler Edit_M.Click, AddressOf Edit_M_Click
        AddHandler HScrolledListBox_B.Scroll, AddressOf HScrolledListBox_B_Scroll
        ' Add_Click relies on this handler. It sets SelectedIndex to -1 and then back to the row,
        ' which raises SelectedIndexChanged and reads the new row into the panel. Cancel_Click
        ' calls the handler directly instead.
        AddHandler HScrolledListBox_B.SelectedIndexChanged, AddressOf HScrolledListBox_B_SelectedIndexChanged
        AddHandler HScrolledListBox_F.Click, AddressOf HScrolledListBox_F_Click
        AddHandler HScrolledListBox_F.MouseDown, AddressOf HScrolledListBox_F_MouseDown
        AddHandler HScrolledListBox_F.Scroll, AddressOf HScrolledListBox_F_Scroll
        AddHandler HScrolledListBox_F.SelectedIndexChanged, AddressOf HScrolledListBox_F_SelectedIndexChanged
        AddHandler HScrolledListBox_L.Scroll, AddressOf HScrolledListBox_L_Scroll
        AddHandler HScrolledListBox_L.SelectedIndexChanged, AddressOf HScrolledListBox_L_SelectedIndexChanged
        AddHandler HScrolledListBox_M.Click, AddressOf HScrolledListBox_M_Click
        AddHandler HScrolledListBox_M.Scroll, AddressOf HScrolledListBox_M_Scroll
        AddHandler HScrolledListBox_M.SelectedIndexChanged, AddressOf HScrolledListBox_M_SelectedIndexChanged
        ' VB names ignore case, so "HscrolledListBox" and "HScrolledListBox" name the same sub.
        ' The mixed spelling in this block changes nothing.
        AddHandler HScrolledListBox_B.Click, AddressOf HscrolledListBox_B_Click
        ' The lists are drawn by these DrawItem handlers. That only has an effect while a list's
        ' DrawMode is set to an owner-draw mode.
        AddHandler HScrolledListBox_B.DrawItem, AddressOf HscrolledListBox_B_DrawItem
        AddHandler HScrolledListBox_B.MouseDown, AddressOf HscrolledListBox_B_MouseDown
        AddHandler HScrolledListBox_Bd.DrawItem, AddressOf HscrolledListBox_Bd_DrawItem
        AddHandler HScrolledListBox_F.DrawItem, AddressOf HscrolledListBox_F_DrawItem
        AddHandler HScrolledListBox_Fd.DrawItem, AddressOf HscrolledListBox_Fd_DrawItem
        AddHandler HScrolledListBox_L.Click, AddressOf HscrolledListBox_L_Click
        AddHandler HScrolledListBox_L.DrawItem, AddressOf HscrolledListBox_L_DrawItem
        AddHandler HScrolledListBox_L.MouseDown, AddressOf HscrolledListBox_L_MouseDown
        AddHandler HScrolledListBox_Ld.DrawItem, AddressOf HscrolledListBox_Ld_DrawItem
        AddHandler HScrolledListBox_M.DrawItem, AddressOf HscrolledListBox_M_DrawItem
        AddHandler HScrolledListBox_M.MouseDown, AddressOf HscrolledListBox_M_MouseDown
        AddHandler HScrolledListBox_Md.DrawItem, AddressOf HscrolledListBox_Md_DrawItem
        AddHandler Label_F.DoubleClick, AddressOf Label_F_DoubleClick
        AddHandler Label_L.Click, AddressOf Label_L_Click
        AddHandler Label_L.DoubleClick, AddressOf Label_L_DoubleClick
        ' ListBox1's handlers have to be joined before ListBox1.SelectedIndex is set to 0 further
        ' down. Otherwise setting the index would not fire this handler.
        AddHandler ListBox1.DrawItem, AddressOf ListBox1_DrawItem
        AddHandler ListBox1.SelectedIndexChanged, AddressOf ListBox1_SelectedIndexChanged
        AddHandler ListBox_B1.DoubleClick, AddressOf ListBox_B1_DoubleClick
        AddHandler ListBox_B1.DrawItem, AddressOf ListBox_B1_DrawItem
        AddHandler ListBox_B1.SelectedIndexChanged, AddressOf ListBox_B1_SelectedIndexChanged
        AddHandler ListBox_F1.DoubleClick, AddressOf ListBox_F1_DoubleClick
        AddHandler ListBox_F1.DrawItem, AddressOf ListBox_F1_DrawItem
        AddHandler ListBox_F1.SelectedIndexChanged, AddressOf ListBox_F1_SelectedIndexChanged
        AddHandler ListBox_F2.DrawItem, AddressOf ListBox_F2_DrawItem
        AddHandler ListBox_F4.DoubleClick, AddressOf ListBox_F4_DoubleClick
        AddHandler ListBox_F4.DrawItem, AddressOf ListBox_F4_DrawItem
        AddHandler ListBox_F4.SelectedIndexChanged, AddressOf ListBox_F4_SelectedIndexChanged
        AddHandler ListBox_L1.DoubleClick, AddressOf ListBox_L1_DoubleClick
        AddHandler ListBox_L1.DrawItem, AddressOf ListBox_L1_DrawItem
        AddHandler ListBox_L1.SelectedIndexChanged, AddressOf ListBox_L1_SelectedIndexChanged
        AddHandler ListBox_L2.DrawItem, AddressOf ListBox_L2_DrawItem
        AddHandler ListBox_L4.DoubleClick, AddressOf ListBox_L4_DoubleClick
        AddHandler ListBox_L4.DrawItem, AddressOf ListBox_L4_DrawItem
        AddHandler ListBox_L4.SelectedIndexChanged, AddressOf ListBox_L4_SelectedIndexChanged
        AddHandler ListBox_M1.Click, AddressOf ListBox_M1_Click
        AddHandler ListBox_M1.DoubleClick, AddressOf ListBox_M1_DoubleClick
        AddHandler ListBox_M1.DrawItem, AddressOf ListBox_M1_DrawItem
        AddHandler ListBox_M1.SelectedIndexChanged, AddressOf ListBox_M1_SelectedIndexChanged
        AddHandler ListBox_M2.Click, AddressOf ListBox_M2_Click
        AddHandler ListBox_M2.DoubleClick, AddressOf ListBox_M2_DoubleClick
        AddHandler ListBox_M2.DrawItem, AddressOf ListBox_M2_DrawItem
        AddHandler ListBox_M2.SelectedIndexChanged, AddressOf ListBox_M2_SelectedIndexChanged
        AddHandler ListBox_M3.DoubleClick, AddressOf ListBox_M3_DoubleClick
        AddHandler ListBox_M3.DrawItem, AddressOf ListBox_M3_DrawItem
        AddHandler ListBox_M3.SelectedIndexChanged, AddressOf ListBox_M3_SelectedIndexChanged
        AddHandler NumericUpDown_B.ValueChanged, AddressOf NumericUpDown_B_ValueChanged
        AddHandler NumericUpDown_B.DoubleClick, AddressOf NumericUpDown_B_doubleclick
        AddHandler NumericUpDown_Bp.ValueChanged, AddressOf NumericUpDown_Bp_ValueChanged
        AddHandler NumericUpDown_Bp.DoubleClick, AddressOf NumericUpDown_Bp_doubleclick
        AddHandler NumericUpDown_F.ValueChanged, AddressOf NumericUpDown_F_ValueChanged
        AddHandler NumericUpDown_F.DoubleClick, AddressOf NumericUpDown_F_doubleclick
        ' The plane buttons are joined before TextBox_A1_TextChanged and TextBox_A2_TextChanged
        ' are called below. That way, when those calls check a radio button, the plane handlers
        ' run.
        AddHandler NumericUpDown_xy.ValueChanged, AddressOf NumericUpDown_xy_ValueChanged
        AddHandler Panel15.Paint, AddressOf Panel15_Paint
        AddHandler RadioButton_E.CheckedChanged, AddressOf RadioButton_E_CheckedChanged
        AddHandler RadioButton_J.CheckedChanged, AddressOf RadioButton_J_CheckedChanged
        AddHandler RadioButton_xy.CheckedChanged, AddressOf RadioButton_xy_CheckedChanged
        AddHandler RadioButton_xz.CheckedChanged, AddressOf RadioButton_xz_CheckedChanged
        AddHandler RadioButton_yz.CheckedChanged, AddressOf RadioButton_yz_CheckedChanged
        AddHandler Rm_B.Click, AddressOf Rm_B_Click
        AddHandler Rm_F.Click, AddressOf Rm_F_Click
        AddHandler Rm_L.Click, AddressOf Rm_L_Click
        AddHandler Rm_M.Click, AddressOf Rm_M_Click
        ' TextBox_A1 gets only its DoubleClick here. Its TextChanged handler is joined last, just
        ' before the calls below that run it by hand.
        AddHandler TextBox_A1.DoubleClick, AddressOf TextBox_A1_doubleClick
        ' Str_read sets TextBox_A1.Text to TextBox_A4.Text, so opening a file runs the A1 to A4
        ' TextChanged handlers joined here, once for each box.
        AddHandler TextBox_A2.TextChanged, AddressOf TextBox_A2_TextChanged
        AddHandler TextBox_A2.DoubleClick, AddressOf TextBox_A2_doubleclick
        AddHandler TextBox_A3.TextChanged, AddressOf TextBox_A3_TextChanged
        AddHandler TextBox_A3.DoubleClick, AddressOf TextBox_A3_doubleclick
        AddHandler TextBox_A4.TextChanged, AddressOf TextBox_A4_TextChanged
        AddHandler TextBox_A4.DoubleClick, AddressOf TextBox_A4_doubleclick
        AddHandler TextBox_B1.TextChanged, AddressOf TextBox_B1_TextChanged
        AddHandler TextBox_B1.DoubleClick, AddressOf TextBox_B1_doubleclick
        ' Row_B builds one 5-wide kf field from each line of this box that isn't blank. A line
        ' CInt can't read makes Add_Click show the B format message.
        AddHandler TextBox_B.TextChanged, AddressOf TextBox_B_TextChanged
        AddHandler TextBox_B.DoubleClick, AddressOf TextBox_B_doubleclick
        AddHandler TextBox_F1.TextChanged, AddressOf TextBox_F1_TextChanged
        AddHandler TextBox_F1.DoubleClick, AddressOf TextBox_F1_doubleclick
        AddHandler TextBox_F2.TextChanged, AddressOf TextBox_F2_TextChanged
        AddHandler TextBox_F2.DoubleClick, AddressOf TextBox_F2_doubleclick
        AddHandler TextBox_F3.TextChanged, AddressOf TextBox_F3_TextChanged
        AddHandler TextBox_F3.DoubleClick, AddressOf TextBox_F3_doubleclick
        AddHandler TextBox_F4.TextChanged, AddressOf TextBox_F4_TextChanged
        AddHandler TextBox_F4.DoubleClick, AddressOf TextBox_F4_doubleclick
        AddHandler TextBox_F5.TextChanged, AddressOf TextBox_F5_TextChanged
        AddHandler TextBox_F5.DoubleClick, AddressOf TextBox_F5_doubleclick
        AddHandler TextBox_F6.TextChanged, AddressOf TextBox_F6_TextChanged
        AddHandler TextBox_F6.DoubleClick, AddressOf TextBox_F6_doubleclick
        AddHandler TextBox_F7.TextChanged, AddressOf TextBox_F7_TextChanged
        AddHandler TextBox_F7.DoubleClick, AddressOf TextBox_F7_doubleclick
        AddHandler TextBox_F8.TextChanged, AddressOf TextBox_F8_TextChanged
        AddHandler TextBox_F8.DoubleClick, AddressOf TextBox_F8_doubleclick
        AddHandler TextBox_F9.TextChanged, AddressOf TextBox_F9_TextChanged
        AddHandler TextBox_F9.DoubleClick, AddressOf TextBox_F9_doubleclick
        AddHandler TextBox_F.TextChanged, AddressOf TextBox_F_TextChanged
        AddHandler TextBox_F.DoubleClick, AddressOf TextBox_F_doubleclick
        AddHandler TextBox_L1.TextChanged, AddressOf TextBox_L1_TextChanged
        AddHandler TextBox_L1.DoubleClick, AddressOf TextBox_L1_doubleclick
        AddHandler TextBox_L2.TextChanged, AddressOf TextBox_L2_TextChanged
        AddHandler TextBox_L2.DoubleClick, AddressOf TextBox_L2_doubleclick
        AddHandler TextBox_L3.TextChanged, AddressOf TextBox_L3_TextChanged
        AddHandler TextBox_L3.DoubleClick, AddressOf TextBox_L3_doubleclick
        AddHandler TextBox_L4.TextChanged, AddressOf TextBox_L4_TextChanged
        AddHandler TextBox_L4.DoubleClick, AddressOf TextBox_L4_doubleclick
        AddHandler TextBox_L5.TextChanged, AddressOf TextBox_L5_TextChanged
        AddHandler TextBox_L5.DoubleClick, AddressOf TextBox_L5_doubleclick
        AddHandler TextBox_L6.TextChanged, AddressOf TextBox_L6_TextChanged
        AddHandler TextBox_L6.DoubleClick, AddressOf TextBox_L6_doubleclick
        AddHandler TextBox_L7.TextChanged, AddressOf TextBox_L7_TextChanged
        AddHandler TextBox_L7.DoubleClick, AddressOf TextBox_L7_doubleclick
        AddHandler TextBox_L8.TextChanged, AddressOf TextBox_L8_TextChanged
        AddHandler TextBox_L8.DoubleClick, AddressOf TextBox_L8_doubleclick
        AddHandler TextBox_M3.Click, AddressOf TextBox_M3_Click
        AddHandler TextBox_M3.TextChanged, AddressOf TextBox_M3_TextChanged
        AddHandler TextBox_M3.DoubleClick, AddressOf TextBox_M3_doubleclick
        AddHandler TextBox_M4.Click, AddressOf TextBox_M4_Click
        AddHandler TextBox_M4.TextChanged, AddressOf TextBox_M4_TextChanged
        AddHandler TextBox_M4.DoubleClick, AddressOf TextBox_M4_doubleclick
        AddHandler TextBox_M5.Click, AddressOf TextBox_M5_Click
        AddHandler TextBox_M5.TextChanged, AddressOf TextBox_M5_TextChanged
        AddHandler TextBox_M5.DoubleClick, AddressOf TextBox_M5_doubleclick
        ' TextBox_S3 and TextBox_S4 get no TextChanged handler. When TextBox_A1_TextChanged writes
        ' "0.0" into TextBox_S3, no further handler is started.
        AddHandler TextBox_S1.DoubleClick, AddressOf TextBox_S1_DoubleClick
        AddHandler TextBox_S1.TextChanged, AddressOf TextBox_S1_TextChanged
        AddHandler TextBox_S2.DoubleClick, AddressOf TextBox_S2_DoubleClick
        AddHandler TextBox_S2.TextChanged, AddressOf TextBox_S2_TextChanged
        AddHandler TextBox_S3.DoubleClick, AddressOf TextBox_S3_DoubleClick
        AddHandler TextBox_S4.DoubleClick, AddressOf TextBox_S4_DoubleClick
        AddHandler Transfer.Click, AddressOf Transfer_Click
        ' Up_M is missing for the same reason as Down_M: Up_M_Click carries a Handles clause. Both
        ' lead to M_move.
        AddHandler Up_B.Click, AddressOf Up_B_Click
        AddHandler Up_F.Click, AddressOf Up_F_Click
        AddHandler Up_L.Click, AddressOf Up_L_Click
        ' This handler is joined after every other line and is then called directly. Both paths
        ' run the same width check on TextBox_S3 and the same plane switching.
        AddHandler TextBox_A1.TextChanged, AddressOf TextBox_A1_TextChanged

        Me.Text = "Wsems / \" + Fcap + " / Structure setting"
        ' Add, Cancel and Undo sit on top of Edit, Up, Down and Rm; the row panels open with Edit.
        Edit_end()
        ' Undo stays hidden until something first changes the lists. Add_Click, M_move and
        ' Clear_Click take a snapshot with Strct and show Undo. Undo_Click restores that snapshot
        ' and hides Undo again, so only one step can be taken back.
        Undo.Visible = False
        ' The ab box follows the Abbe check from the start, the same way CheckBox1_CheckedChanged
        ' keeps it in step later on.
        TextBox_M5.Enabled = CheckBox1.Checked
        ' Selecting the solver sets the help texts and tooltips through the language buttons.
        ListBox1.SelectedIndex = 0
        ' Running the width handlers on the designer's values sets up the planes and fields. For
        ' example, if A1 reads "0", yz becomes checked, and xz, xy, S3 and the x fields of F and L
        ' are disabled.
        TextBox_A1_TextChanged(Me, EventArgs.Empty)
        ' This is the y-width twin of the call above. Running it second means xy is enabled only
        ' if both widths are nonzero.
        TextBox_A2_TextChanged(Me, EventArgs.Empty)
        ' The material names of nk.dat and the block numbers of sub.dat, as Form5/Form6's Return
        ' hand them on.
        Nk_read()
        ' The M2 name list is cleared only when Form5 holds names. With an empty list, the items
        ' ListBox_M2 already had stay in place.
        If Form5.ListBox1.Items.Count > 0 Then ListBox_M2.Items.Clear()
        For Each s As String In Form5.ListBox1.Items
            ' Mid counts from 1, so this takes the first eight characters and trims them. Row_M
            ' writes the name back right-aligned in eight places; for example, "Si      ..." gives
            ' "Si" and is written as "      Si".
            ListBox_M2.Items.Add(Mid(s, 1, 8).Trim())
        Next
        Sub_read()
        ' This loop reads Form6.ListBox_sb, so it must come after Sub_read.
        For Each s As String In Form6.ListBox_sb.Items
            ' Rows whose first five characters are all blanks add no block. For other rows,
            ' characters two to five, trimmed, become the block number; for example, " 12 ..."
            ' gives "12". Row_kd passes the chosen item through CInt, so these items must read as
            ' whole numbers.
            If Mid(s, 1, 5) <> "     " Then
                ' ListBox_F2 and ListBox_L2 are filled in the same loop, so they hold the same
                ' block numbers in the same order. The shared sub.dat button handler relies on
                ' that.
                ListBox_F2.Items.Add(Mid(s, 2, 4).Trim())
                ListBox_L2.Items.Add(Mid(s, 2, 4).Trim())
            End If
        Next
    End Sub

End Class
