' Declares the state of a Windows Forms window: two Win32 imports that find a top-level window by
' class or title and read its screen rectangle, integer counters and flags, 64-bit sizes, Double
' ranges, two-dimensional Double buffers, a Graphics handle, timing values, untyped public message
' fields and the designer's controls. The fields are class-level, so every member of the partial
' Form1 reads and writes the same values. Until code assigns them, numbers are zero, strings,
' arrays and objects are Nothing, and Dates hold DateTime.MinValue. The drive, directory and file
' list boxes come from the VB6 compatibility library rather than from System.Windows.Forms.
Imports System.IO
Imports System.Runtime.InteropServices.StructLayoutAttribute
Imports System.Runtime.InteropServices
Imports System.Threading.Thread
Imports System.Object
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'API宣言
    Private Declare Function FindWindow Lib "user32.dll" Alias "FindWindowA" _
                    (ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
    ''' <summary>
    ''' The FindWindow result is the Integer handle meant for hWnd here. lpRect is ByRef so the API
    ''' fills the caller's RECT, and Win32 returns nonzero on success and zero on failure, leaving
    ''' the structure unreliable in that case.
    ''' </summary>
    Private Declare Function GetWindowRect Lib "user32.dll" _
            (ByVal hWnd As Integer, ByRef lpRect As RECT) As Integer
    '*******************************************

    'システム全体で使用する変数の定義
    '*******************************************

    Private nc As Integer 'data numbers

    ''' <summary>
    ''' These counters and flags are Integer, 32-bit, and start at zero.
    ''' </summary>
    Private ncnt As Integer 'data counter
    Private ncnt0 As Integer
    Private ncnt1 As Integer
    Private mcnt As Integer 'spectrum counter
    Private mcnt1 As Integer
    Private kskp As Integer
    Private kstp As Integer
    Private kbsy As Integer
    Private kread As Integer
    Private fcs As Integer
    Private i1max As Integer
    Private j1max As Integer
    Private alpha As Integer
    Private kg As Integer
    Private kud As Integer

    '変数の定義
    Private nx As Long
    ''' <summary>
    ''' In VB.NET, Long is 64-bit. Mixing these with Integer fields widens the result to Long, and
    ''' storing such a result back into an Integer converts it with overflow checking, raising
    ''' OverflowException above 2,147,483,647.
    ''' </summary>
    Private ny As Long
    Private ly As Long
    Private nx1 As Long
    Private ny1 As Long
    Private ly1 As Long
    Private nl As Long
    Private nl1 As Long

    ''' <summary>
    ''' The minimum and maximum pairs start at 0.0. A pair left unassigned therefore spans zero
    ''' width, and any division by fmax - fmin yields Infinity or NaN rather than an exception,
    ''' since Double division does not throw.
    ''' </summary>
    Private fmax As Double
    Private fmin As Double
    Private fmax0 As Double
    Private fmin0 As Double
    Private fmax1 As Double
    Private fmin1 As Double
    Private fmax2 As Double
    Private fmin2 As Double
    Private fmax3 As Double
    Private fmin3 As Double
    Private fpower As Double

    Private dsx As Double
    Private dsy As Double
    ''' <summary>
    ''' These are Single. Arithmetic with the Double fields promotes them to Double, but storing a
    ''' Double result back rounds it to about seven significant digits.
    ''' </summary>
    Private wz1 As Single
    Private vud0 As Single
    Private vud1 As Single

    '変数の定義
    Private f(,) As Double
    Private fd(,) As Double
    Private fg(,) As Double

    Private out(,) As Double
    Private am As Double
    Private am1 As Double
    Private tmin As Double
    Private tmin1 As Double
    Private sz As Double
    Private wx As Double
    Private wy As Double
    Private deltax As Double
    Private deltay As Double
    Private sfx As Double
    Private sfy As Double
    Private dx As Double
    Private dy As Double
    Private sx As Double
    Private sy As Double
    Private sx0 As Double
    Private sy0 As Double

    Private hw As Double
    Private frmw As Double
    Private frmh As Double

    ''' <summary>
    ''' A Graphics wraps a GDI+ drawing surface and is IDisposable. Whoever creates the object
    ''' assigned here is responsible for disposing it.
    ''' </summary>
    Private myGraphics As Graphics

    Private eps0 As Double


    '*******************************************
    'テキストファイル名

    Private path As String
    ''' <summary>
    ''' Both path strings start as Nothing. String concatenation treats Nothing as empty, but
    ''' passing Nothing to System.IO methods throws.
    ''' </summary>
    Private path1 As String
    '*******************************************


    Private Xstart As Integer
    Private Ystart As Integer
    Private Xwidth As Integer
    Private Ywidth As Integer

    'Comboに表示するテキストの定義 
    Private usb As String
    ''' <summary>
    ''' st() is Nothing until assigned. Code that reads its Length or loops over it before then
    ''' throws.
    ''' </summary>
    Private st() As String

    '描画ボックスの左上座標(Window内の座標)
    Private lft0 As Integer
    Private top0 As Integer
    Private rit1 As Integer
    Private top1 As Integer
    Private ms0 As Integer
    Private nvalue As Integer

    '*******************************************
    'Public変数の定義
    Public fnt0 As String
    Public Fcap As String
    Public CurDir As String

    Private arr() As String
    Private arr1() As String
    ''' <summary>
    ''' ary is a two-dimensional string array. Its bounds must be set before any element is stored
    ''' in it.
    ''' </summary>
    Private ary(,) As String 'スペクトルデータの読み込み

    '*******************************************


    Private ts0 As Integer
    '経過時間（ミリ秒）
    Private ts1 As Integer
    ''' <summary>
    ''' An elapsed time held in Integer milliseconds tops out at 2,147,483,647 ms, about 24.8 days.
    ''' Converting TimeSpan.TotalMilliseconds, a Double, into it rounds to the nearest even integer
    ''' and overflows past that limit.
    ''' </summary>
    Private tCal0 As Integer
    '経過時間

    Private ts As TimeSpan
    ''' <summary>
    ''' Subtracting one Date from another yields a TimeSpan, so pairs such as endDt - startDt and
    ''' endCal - startCal fit these fields.
    ''' </summary>
    Private tCal As TimeSpan
    ''' <summary>
    ''' An unassigned Date equals DateTime.MinValue. A TimeSpan taken against one that was never set
    ''' comes out as a huge span rather than an error.
    ''' </summary>
    Private startDt As Date
    '開始時刻
    Private endDt As Date
    '終了時刻
    Private startCal As Date
    '開始時刻
    Private endCal As Date
    '終了時刻

    'Public変数の定義
    Public msg_c1
    ''' <summary>
    ''' These fields have no As clause, so under Option Strict Off they are typed Object and start
    ''' as Nothing. They are Public, so any code holding the form can overwrite them, and a text
    ''' built from one that was never set contains nothing for it.
    ''' </summary>
    Public msg_c2
    Public msg_c3
    Public msg_c4
    Public msg_c5
    Public msg_c7

    Public msg_1
    Public msg_2
    Public msg_3
    Public msg_4
    Public msg_5
    Public msg_6
    Public msg_7
    Public msg_8
    Public msg_9
    Public msg_10
    Public msg_11
    Public msg_11a
    Public msg_11b

    Public msg_12
    Public msg_13
    Public msg_14
    Public msg_15
    Public msg_16
    Public msg_17
    Public msg_18
    Public msg_19
    Public msg_20
    Public msg_21
    Public msg_22
    Public msg_23
    Public msg_24
    Public msg_25
    Public msg_26
    Public msg_27
    Public msg_28
    Public msg_29
    Public msg_30
    Public msg_31
    Public msg_32
    Public msg_32a
    Public msg_32b
    Public msg_33
    Public msg_34
    Public msg_35
    Public msg_36
    Public msg_37
    Public msg_38
    Public msg_39
    Public msg_40
    Public msg_41
    Public msg_42
    Public msg_43
    Public msg_44
    Public msg_45
    Public msg_46
    Public msg_47
    Public msg_48
    Public msg_49
    Public msg_50

    Public msg_51
    Public msg_52
    Public msg_53
    Public msg_54
    Public msg_55
    Public msg_56
    Public msg_57
    Public msg_58
    Public msg_59
    Public msg_60
    Public msg_61
    Public msg_62
    Public msg_63
    Public msg_64
    Public msg_65
    Public msg_66
    Public msg_67
    Public msg_68
    Public msg_69
    Public msg_70

    Public msg_71
    Public msg_72
    Public msg_73
    Public msg_74
    Public msg_75
    Public msg_76
    Public msg_77
    Public msg_78
    Public msg_79
    Public msg_80
    '*******************************************

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets Handles clauses attach to each control. Assigning a new control to one of
    ''' these fields moves the handlers to the new instance and detaches them from the old one.
    ''' </summary>
    Friend WithEvents PictureBoxC As System.Windows.Forms.PictureBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' These three controls require a reference to the Microsoft.VisualBasic.Compatibility
    ''' assembly. Removing that reference breaks the form's build.
    ''' </summary>
    Friend WithEvents DriveListBox1 As Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
    Friend WithEvents FileListBox1 As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
    Friend WithEvents DirListBox1 As Microsoft.VisualBasic.Compatibility.VB6.DirListBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox_1 As System.Windows.Forms.TextBox
    Friend WithEvents NumericUpDown_N2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents BirdEye As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox6c As System.Windows.Forms.TextBox
    Friend WithEvents Button3c As System.Windows.Forms.Button
    Friend WithEvents CheckBox6c As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox6b As System.Windows.Forms.TextBox
    Friend WithEvents Button3b As System.Windows.Forms.Button
    Friend WithEvents CheckBox6b As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBox5c As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5b As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox7b As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7c As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7a As System.Windows.Forms.TextBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Button10a As System.Windows.Forms.Button
    Friend WithEvents Button10c As System.Windows.Forms.Button
    Friend WithEvents Button9c As System.Windows.Forms.Button
    Friend WithEvents Button10b As System.Windows.Forms.Button
    Friend WithEvents Button9b As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Radio buttons that share a parent container and keep AutoCheck on are mutually exclusive, so
    ''' checking one clears the other without extra code.
    ''' </summary>
    Friend WithEvents RadioButton_J As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_E As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' One ToolTip component can hold tip text for any number of controls on the form, set per
    ''' control.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TextBox0_b As System.Windows.Forms.TextBox
    Friend WithEvents TextBox0_a As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBox1f As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1g As System.Windows.Forms.CheckBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox7b As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7a As System.Windows.Forms.PictureBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button

End Class
