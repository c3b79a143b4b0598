' Form4 gathers simulation settings from its own controls and from Form1, and writes them to a
' Shift_JIS text file laid out as fixed-width columns. Save_Click first calls Sa_0, then builds
' the whole text in one string, block by block, appending sa0 as the last block, and opens the
' file only after every value has been converted. Button_Return_Click hides this form and the
' related Form7, Form9 and Form10 and brings Form1 back. RadioButton_E on Form1 chooses between
' English and Japanese dialog text.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    ''' <summary>
    ''' Save_Click sets this dialog's title, filter and default name again each time it runs, so
    ''' settings made in the designer are overwritten.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton_yz As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_xz As System.Windows.Forms.RadioButton
    Friend WithEvents Transfer As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Serial As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_B1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Ib As System.Windows.Forms.Label
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    ''' <summary>
    ''' The selected index of this list is written as the sixth value on the first data line of the
    ''' saved file.
    ''' </summary>
    Friend WithEvents ListBox_G6 As System.Windows.Forms.ListBox

    Private Sub Button_Return_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Return.Click
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        Me.Hide()

        Form1.Show()

        ' Each branch sets the button to the opposite state and then back, so RadioButton_E ends
        ' as it was. Each change raises its CheckedChanged event, so Form1's handlers run again
        ' when Form1 is shown.
        If Form1.RadioButton_E.Checked = True Then
            Form1.RadioButton_E.Checked = False
            Form1.RadioButton_E.Checked = True
        Else
            Form1.RadioButton_E.Checked = True
            Form1.RadioButton_E.Checked = False
        End If

    End Sub
    Private Sub Panel6_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel6.Paint, Panel7.Paint

    End Sub
    Private Sub Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Save.Click
        ' Sa_0 runs before the dialog appears, ahead of the point where sa0 is appended as the
        ' file's final block.
        Call Sa_0()

        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        ' An error while creating the file system object is passed over; any later error shows
        ' a message to the user and stops the save.
        On Error Resume Next
        Dim fs

        fs = CreateObject("Scripting.FileSystemObject")
        On Error GoTo Save_Error

        With SaveFileDialog1
            If Form1.RadioButton_E.Checked = True Then
                .Title = "File selection"
            Else
                .Title = "ファイルの選択"
            End If
            ' CheckFileExists is False, so the user may type a new name. The filter lists only
            ' files whose names start with wsb and end in .dat.
            .CheckFileExists = False
            .RestoreDirectory = True 'ダイアログを閉じる前に現在のディレクトリを復元する
            .Filter = "File pattern (wsb*.dat)|wsb*.dat"

            .FileName = "wsb.dat" 'デフォルトのファイル名

        End With
        '[ファイル]-[名前を付けて保存]メニューのダイアログを表示する

        Dim dlg2 As DialogResult = SaveFileDialog1.ShowDialog()
        ' Nothing is written unless the user confirms with OK. Cancel falls through to Exit Sub.
        If dlg2 = Windows.Forms.DialogResult.OK Then
            'ファイルを保存する
            Dim filename As String = SaveFileDialog1.FileName                                '保存先のパス
            Dim f1 As String = System.IO.Path.GetFileName(filename)

            ' The text opens with a "** wsb.dat" line. Each block after it is a header line
            ' starting with "*", then one data line whose values are right-aligned in 10-character
            ' columns.
            Dim str01, s01, s02, s03, s04, s05, s06, s07, s08, s09, s10 As String
            Dim ss01 As String

            str01 = "** wsb.dat"
            ss01 = str01
            str01 = "*      ncy(>0)    wb(um)   kfl(0,1)  kot        ms       ity"
            ss01 = ss01 & vbCrLf & str01
            str01 = NumericUpDown_G1.Text
            ' A non-numeric entry makes CInt or CSng raise an error, which jumps to Save_Error.
            ' The writer is created only after the whole string is built, so a bad entry leaves
            ' any existing file unchanged.
            s01 = CInt(str01).ToString("#0").Trim
            str01 = TextBox_G2.Text
            ' "##0.0###" keeps at least one digit on each side of the point and rounds to at most
            ' four decimals. For example, 2.5 gives "2.5", 0.123456 gives "0.1235" and 1200 gives
            ' "1200.0".
            s02 = CSng(str01).ToString("##0.0###").Trim
            str01 = CStr(ListBox_G3.SelectedIndex)
            ' A list with no selection reports -1. It is written as 0, so an unselected list saves
            ' the same value as its first entry.
            If str01 = "-1" Then str01 = "0"
            s03 = CInt(str01).ToString("0").Trim
            str01 = NumericUpDown_G4.Text
            s04 = CInt(str01).ToString("#0").Trim
            str01 = NumericUpDown_G5.Text
            s05 = CInt(str01).ToString("#0").Trim
            str01 = CStr(ListBox_G6.SelectedIndex)
            If str01 = "-1" Then str01 = "0"
            s06 = CInt(str01).ToString("0").Trim
            ' PadLeft(10) right-aligns each value in its column. It never shortens text, so a
            ' value wider than 10 characters widens its column and shifts the ones after it.
            str01 = s01.PadLeft(10) & s02.PadLeft(10) & s03.PadLeft(10) & s04.PadLeft(10) & s05.PadLeft(10) & s06.PadLeft(10)
            ss01 = ss01 & vbCrLf & str01

            str01 = "*      wdx(um)   wdy(um)   dxy(um)    dz(um)"
            ss01 = ss01 & vbCrLf & str01
            ' The four values on this line come from Form1's text boxes, not from this form.
            str01 = Form1.TextBox_A1.Text
            s01 = CSng(str01).ToString("##0.0###").Trim
            str01 = Form1.TextBox_A2.Text
            s02 = CSng(str01).ToString("##0.0###").Trim
            str01 = Form1.TextBox_A3.Text
            s03 = CSng(str01).ToString("##0.0###").Trim
            str01 = Form1.TextBox_A4.Text
            s05 = CSng(str01).ToString("##0.0###").Trim
            str01 = s01.PadLeft(10) & s02.PadLeft(10) & s03.PadLeft(10) & s05.PadLeft(10)
            ss01 = ss01 & vbCrLf & str01

            str01 = "*      Lam(um)    th(deg)   fi(deg)  kps"
            ss01 = ss01 & vbCrLf & str01
            str01 = TextBox_I1.Text
            s01 = CSng(str01).ToString("##0.0###").Trim
            str01 = TextBox_I2.Text
            ' The two angles use "###0.0##", which rounds to at most three decimals. For example,
            ' 45.12345 is written as "45.123".
            s02 = CSng(str01).ToString("###0.0##").Trim
            str01 = TextBox_I3.Text
            s03 = CSng(str01).ToString("###0.0##").Trim
            str01 = CStr(ListBox_I4.SelectedIndex)
            If str01 = "-1" Then str01 = "0"
            s04 = CInt(str01).ToString("0").Trim

            str01 = s01.PadLeft(10) & s02.PadLeft(10) & s03.PadLeft(10) & s04.PadLeft(10)
            ss01 = ss01 & vbCrLf & str01

            str01 = "*      wx0(um)   wy0(um)   xrm(rim)  yrm(rim)  sx0(um)   sy0(um)   dfc(um)   kap"
            ss01 = ss01 & vbCrLf & str01
            str01 = TextBox_I5.Text
            s01 = CSng(str01).ToString("##0.0###").Trim
            str01 = TextBox_I6.Text
            s02 = CSng(str01).ToString("##0.0###").Trim
            str01 = TextBox_I7.Text
            s03 = CSng(str01).ToString("##0.0###").Trim
            str01 = TextBox_I8.Text
            s04 = CSng(str01).ToString("##0.0###").Trim
            str01 = TextBox_I9.Text
            s05 = CSng(str01).ToString("##0.0###").Trim
            str01 = TextBox_Ia.Text
            s06 = CSng(str01).ToString("##0.0###").Trim
            str01 = TextBox_Ib.Text
            s07 = CSng(str01).ToString("##0.0###").Trim
            str01 = CStr(ListBox_Ic.SelectedIndex)
            If str01 = "-1" Then str01 = "0"
            s08 = CInt(str01).ToString("0").Trim
            ' This line holds eight columns: seven numeric fields and the ListBox_Ic index.
            str01 = s01.PadLeft(10) & s02.PadLeft(10) & s03.PadLeft(10) & s04.PadLeft(10) _
                       & s05.PadLeft(10) & s06.PadLeft(10) & s07.PadLeft(10) & s08.PadLeft(10)
            ss01 = ss01 & vbCrLf & str01

            str01 = "*      stx(um)   sty(um)   csx(um)   csy(um)"
            ss01 = ss01 & vbCrLf & str01
            ' This block is also read from Form1's text boxes.
            str01 = Form1.TextBox_S1.Text
            s01 = CSng(str01).ToString("##0.0###").Trim
            str01 = Form1.TextBox_S2.Text
            s02 = CSng(str01).ToString("##0.0###").Trim
            str01 = Form1.TextBox_S3.Text
            s03 = CSng(str01).ToString("##0.0###").Trim
            str01 = Form1.TextBox_S4.Text
            s04 = CSng(str01).ToString("##0.0###").Trim
            str01 = s01.PadLeft(10) & s02.PadLeft(10) & s03.PadLeft(10) & s04.PadLeft(10)
            ss01 = ss01 & vbCrLf & str01

            ' sa0 is appended unchanged after a line break, with no header line or column
            ' formatting.
            ss01 = ss01 & vbCrLf & sa0

            ' Passing False as the append flag replaces any existing file. The text is encoded as
            ' Shift_JIS.
            Dim myStreamWriter As System.IO.StreamWriter = _
               New System.IO.StreamWriter(filename, False, System.Text.Encoding.GetEncoding("shift_jis"))

            ' WriteLine adds a final CRLF after the last block. Close flushes the buffered text to
            ' disk.
            myStreamWriter.WriteLine(ss01)
            myStreamWriter.Close()
        End If
        Exit Sub
Save_Error:
        ' Any error after the file system object is created ends up here. The error description is
        ' shown in a box titled "Caution", and the save stops.
        MessageBox.Show(Err.Description, "Caution", MessageBoxButtons.OK)
    End Sub
    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Tooltips stay visible for 5000 milliseconds (five seconds) while the pointer rests on a
        ' control.
        ToolTip1.AutoPopDelay = 5000
    End Sub
End Class
