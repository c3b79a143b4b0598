<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The DesignerGenerated attribute marks this as a Windows Forms designer file, so hand edits
    ''' here can be overwritten when the form is saved in the designer. Make changes through the
    ''' designer or in another part of this Partial class.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every field here is declared WithEvents, so a Handles clause naming a field binds to
    ''' whatever instance the field holds at the moment. Renaming a field breaks those clauses at
    ''' compile time. Assigning a new control to a field moves its handlers to the new instance, and
    ''' setting it to Nothing detaches them.
    ''' </summary>
    Friend WithEvents Up_B As System.Windows.Forms.Button
    ''' <summary>
    ''' Friend access makes each control reachable from any code in the same assembly, such as
    ''' another form or module, and not only from this class. Narrowing the access would break any
    ''' such caller at compile time.
    ''' </summary>
    Friend WithEvents Down_B As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Add_B1 As System.Windows.Forms.Button
    Friend WithEvents Rm_B As System.Windows.Forms.Button
    Friend WithEvents Button_exit As System.Windows.Forms.Button
    Friend WithEvents Open As System.Windows.Forms.Button
    Friend WithEvents Button_draw As System.Windows.Forms.Button
    ''' <summary>
    ''' Panel_M1, Panel_B1, Panel_F1 and Panel_L1 form one of several parallel sets keyed by the
    ''' letters M, B, F and L. A Panel passes its Enabled and Visible state down to its child
    ''' controls, so disabling or hiding one of these panels also disables or hides everything
    ''' inside it, whatever each child's own setting.
    ''' </summary>
    Friend WithEvents Panel_M1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' ListBox.SelectedIndex is -1 while nothing is selected, so code that indexes Items with it
    ''' must test for that first. SelectedIndexChanged is raised for programmatic selection changes
    ''' and for item removal, as well as for clicks.
    ''' </summary>
    Friend WithEvents ListBox_M1 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' RadioButtons exclude each other only among siblings in the same parent container. Moving
    ''' RadioButton_M1, M2 or M3 into a different panel changes which buttons it competes with,
    ''' without any change in code.
    ''' </summary>
    Friend WithEvents RadioButton_M2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_M1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox_B1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox_M4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_M5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_M3 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton_M3 As System.Windows.Forms.RadioButton
    Friend WithEvents Button_M2 As System.Windows.Forms.Button
    Friend WithEvents Add_M1 As System.Windows.Forms.Button
    Friend WithEvents Rm_M As System.Windows.Forms.Button
    Friend WithEvents Down_M As System.Windows.Forms.Button
    Friend WithEvents Up_M As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel_B1 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel_F1 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label_F9 As System.Windows.Forms.Label
    Friend WithEvents Label_F8 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label_F5 As System.Windows.Forms.Label
    Friend WithEvents Label_F4 As System.Windows.Forms.Label
    Friend WithEvents Label_F3 As System.Windows.Forms.Label
    Friend WithEvents Label_F2 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox_F1 to TextBox_F9 are separate fields, not an array, and they are declared in
    ''' descending order. Declaration order has no effect on layout or tab order, which come from
    ''' each control's Location and TabIndex. Code that walks them by number has to name each one.
    ''' </summary>
    Friend WithEvents TextBox_F9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_F8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_F7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_F6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_F5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_F4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_F3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_F2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_F1 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ListBox_F4 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox_F1 As System.Windows.Forms.ListBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Up_F As System.Windows.Forms.Button
    Friend WithEvents Down_F As System.Windows.Forms.Button
    Friend WithEvents Add_F1 As System.Windows.Forms.Button
    Friend WithEvents Rm_F As System.Windows.Forms.Button
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Panel_L1 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label_L8 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TextBox_L8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_L7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_L6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_L5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_L4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_L3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_L2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_L1 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox_L4 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox_L1 As System.Windows.Forms.ListBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Up_L As System.Windows.Forms.Button
    Friend WithEvents Down_L As System.Windows.Forms.Button
    Friend WithEvents Add_L1 As System.Windows.Forms.Button
    Friend WithEvents Rm_L As System.Windows.Forms.Button
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    ''' <summary>
    ''' When the checked choice moves from one RadioButton to another, CheckedChanged is raised
    ''' twice: once for the button being cleared and once for the one being set. A handler shared by
    ''' RadioButton_xy, RadioButton_xz and RadioButton_yz should therefore act only when Checked is
    ''' True.
    ''' </summary>
    Friend WithEvents RadioButton_yz As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_xz As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_xy As System.Windows.Forms.RadioButton
    Friend WithEvents Command13 As System.Windows.Forms.Button
    Friend WithEvents Button_next As System.Windows.Forms.Button
    ''' <summary>
    ''' From here on the types are written without the System.Windows.Forms prefix. This file
    ''' compiles only while that namespace is imported at the project or file level.
    ''' </summary>
    Friend WithEvents NumericUpDown_B As NumericUpDown
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal kept between Minimum and Maximum, and assigning a number
    ''' outside that range throws ArgumentOutOfRangeException instead of clamping. Text the user
    ''' types is committed to Value only when the control validates, for example on Enter or on
    ''' losing focus, so reading Value mid-edit returns the previous number.
    ''' </summary>
    Friend WithEvents NumericUpDown_F As NumericUpDown
    Friend WithEvents Label47 As Label
    Friend WithEvents Label49 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents Label_F5a As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents Label56 As Label
    Friend WithEvents TextBox_B As TextBox
    Friend WithEvents TextBox_F As TextBox
    Friend WithEvents ListBox_M3 As ListBox
    Friend WithEvents Label57 As Label
    Friend WithEvents Add_B0 As Button
    Friend WithEvents Add_M0 As Button
    Friend WithEvents Add_F0 As Button
    Friend WithEvents Add_L0 As Button
    Friend WithEvents Cancel_M As Button
    Friend WithEvents Cancel_B As Button
    Friend WithEvents Cancel_F As Button
    Friend WithEvents Cancel_L As Button
    Friend WithEvents Button_F2 As Button
    Friend WithEvents Button_L2 As Button
    ''' <summary>
    ''' CheckBox.CheckedChanged fires for assignments from code as well as for clicks, so setting
    ''' Checked inside a handler that reacts to that event can re-enter the same handler.
    ''' </summary>
    Friend WithEvents CheckBox1 As CheckBox
    ''' <summary>
    ''' OpenFileDialog and SaveFileDialog are components rather than controls, so they never sit on
    ''' the form surface or in a panel.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents Save As Button
    ''' <summary>
    ''' ShowDialog on a file dialog returns a DialogResult, and FileName should be read only after
    ''' DialogResult.OK, because a cancelled dialog supplies no new choice.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents Panel14 As Panel
    Friend WithEvents Label38 As Label
    Friend WithEvents Label_a3a As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label_a3 As Label
    Friend WithEvents Label61 As Label
    Friend WithEvents Label62 As Label
    Friend WithEvents Label63 As Label
    Friend WithEvents Label64 As Label
    Friend WithEvents Label65 As Label
    Friend WithEvents Label66 As Label
    ''' <summary>
    ''' TextBox_A1 to TextBox_A4 and TextBox_S1 to TextBox_S4 are two sets of four boxes declared in
    ''' the same pattern (4, 1, 3, 2). Each set sits among its own run of labels, so a change to one
    ''' set's layout usually needs the same change in the other.
    ''' </summary>
    Friend WithEvents TextBox_A4 As TextBox
    Friend WithEvents TextBox_A1 As TextBox
    Friend WithEvents Label67 As Label
    Friend WithEvents Label68 As Label
    Friend WithEvents TextBox_A3 As TextBox
    Friend WithEvents TextBox_A2 As TextBox
    Friend WithEvents Label70 As Label
    Friend WithEvents NumericUpDown_xy As NumericUpDown
    Friend WithEvents Label5 As Label
    Friend WithEvents Panel15 As Panel
    Friend WithEvents Label24 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label58 As Label
    Friend WithEvents Label59 As Label
    Friend WithEvents Label60 As Label
    Friend WithEvents Label69 As Label
    Friend WithEvents Label71 As Label
    Friend WithEvents Label72 As Label
    Friend WithEvents Label73 As Label
    Friend WithEvents Label74 As Label
    Friend WithEvents TextBox_S4 As TextBox
    Friend WithEvents TextBox_S1 As TextBox
    Friend WithEvents Label75 As Label
    Friend WithEvents Label76 As Label
    Friend WithEvents TextBox_S3 As TextBox
    Friend WithEvents TextBox_S2 As TextBox
    Friend WithEvents Transfer As Button
    Friend WithEvents Panel16 As Panel
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents RadioButton_J As RadioButton
    Friend WithEvents RadioButton_E As RadioButton
    Friend WithEvents Label101 As Label
    Friend WithEvents Label100 As Label
    Friend WithEvents Label99 As Label
    Friend WithEvents Label93 As Label
    Friend WithEvents Label92 As Label
    Friend WithEvents Label90 As Label
    Friend WithEvents Label88 As Label
    Friend WithEvents Label86 As Label
    Friend WithEvents Label84 As Label
    Friend WithEvents Label82 As Label
    Friend WithEvents Label80 As Label
    Friend WithEvents Label78 As Label
    Friend WithEvents Label102 As Label
    Friend WithEvents Label98 As Label
    Friend WithEvents Label97 As Label
    Friend WithEvents Label95 As Label
    Friend WithEvents Label91 As Label
    Friend WithEvents Label89 As Label
    Friend WithEvents Label87 As Label
    Friend WithEvents Label85 As Label
    Friend WithEvents Label83 As Label
    Friend WithEvents Label81 As Label
    Friend WithEvents Label79 As Label
    Friend WithEvents Label77 As Label
    Friend WithEvents Label96 As Label
    Friend WithEvents Label94 As Label
    Friend WithEvents Label106 As Label
    Friend WithEvents Label105 As Label
    Friend WithEvents Label104 As Label
    Friend WithEvents Label103 As Label
    ''' <summary>
    ''' ListBox_Bd and ListBox_Fd are plain ListBoxes, distinct from HScrolledListBox_Bd and
    ''' HScrolledListBox_Fd declared further down. The names differ only in their prefix, so an edit
    ''' meant for one is easy to apply to the other.
    ''' </summary>
    Friend WithEvents ListBox_Bd As ListBox
    Friend WithEvents ListBox_Fd As ListBox
    Friend WithEvents CheckBox_F As CheckBox
    Friend WithEvents CheckBox_L As CheckBox
    ''' <summary>
    ''' ToolTip is also a component rather than a control. One instance can hold tip text for many
    ''' controls on the form.
    ''' </summary>
    Friend WithEvents ToolTip1 As ToolTip
    ''' <summary>
    ''' The type name is qualified by its namespace: the class HScrolledListBox inside the namespace
    ''' HScrolledListBox. Renaming either part means updating all eight fields of this type.
    ''' </summary>
    Friend WithEvents HScrolledListBox_F As HScrolledListBox.HScrolledListBox
    Friend WithEvents Panel_Fd As Panel
    ''' <summary>
    ''' The user can drag or click an HScrollBar only as far as Maximum - LargeChange + 1. For
    ''' example, with Minimum 0, Maximum 100 and LargeChange 10, the highest value reached by
    ''' interaction is 91, while code may still assign 100 directly.
    ''' </summary>
    Friend WithEvents HScrollBar1 As HScrollBar
    Friend WithEvents HScrolledListBox_M As HScrolledListBox.HScrolledListBox
    Friend WithEvents Panel_Md As Panel
    Friend WithEvents Panel_Bd As Panel
    Friend WithEvents HScrolledListBox_B As HScrolledListBox.HScrolledListBox
    Friend WithEvents HScrolledListBox_L As HScrolledListBox.HScrolledListBox
    Friend WithEvents Panel_Ld As Panel
    Friend WithEvents Label107 As Label
    Friend WithEvents Label_B1 As Label
    Friend WithEvents Label_B2 As Label
    Friend WithEvents NumericUpDown_Bp As NumericUpDown
    Friend WithEvents Label_B3 As Label
    Friend WithEvents Label_B4 As Label
    Friend WithEvents ListBox_B1 As ListBox
    ''' <summary>
    ''' Each of the letters M, B, F and L has the same nine buttons, making 36 in all: Add_ with
    ''' suffixes 0, 1 and 2, plus Edit_, Cancel_, Up_, Down_ and Rm_. A change to one letter's set
    ''' usually needs matching changes in the other three.
    ''' </summary>
    Friend WithEvents Add_M2 As Button
    Friend WithEvents Add_B2 As Button
    Friend WithEvents Add_F2 As Button
    Friend WithEvents Add_L2 As Button
    Friend WithEvents Edit_M As Button
    Friend WithEvents Edit_B As Button
    Friend WithEvents Edit_F As Button
    Friend WithEvents Edit_L As Button
    Friend WithEvents Label14 As Label
    ''' <summary>
    ''' These four fields complete a second set of HScrolledListBox controls, HScrolledListBox_Md,
    ''' _Bd, _Fd and _Ld, which parallels HScrolledListBox_M, _B, _F and _L. Each letter thus has
    ''' two of them, matching the pairs Panel_M1 and Panel_Md, Panel_B1 and Panel_Bd, and so on.
    ''' </summary>
    Friend WithEvents HScrolledListBox_Fd As HScrolledListBox.HScrolledListBox
    Friend WithEvents HScrolledListBox_Md As HScrolledListBox.HScrolledListBox
    Friend WithEvents HScrolledListBox_Bd As HScrolledListBox.HScrolledListBox
    Friend WithEvents HScrolledListBox_Ld As HScrolledListBox.HScrolledListBox
    ''' <summary>
    ''' Labels such as Label_F and Label_L take no input and by default cannot receive focus. Their
    ''' Text changes only when it is set in the designer or assigned by code.
    ''' </summary>
    Friend WithEvents Label_F As Label
    Friend WithEvents Label_L As Label
    Friend WithEvents ListBox_M2 As ListBox
    Friend WithEvents ListBox_F2 As ListBox
    Friend WithEvents ListBox_L2 As ListBox
    Friend WithEvents Clear As Button
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents ListBox2 As ListBox
    ''' <summary>
    ''' TextBox.MaxLength defaults to 32767 characters, so text typed or pasted past that limit is
    ''' cut off unless MaxLength is raised. Assigning Text from code is not limited this way.
    ''' </summary>
    Friend WithEvents TextBox_trns As TextBox
End Class
