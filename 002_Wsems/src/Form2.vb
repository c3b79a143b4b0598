' Collects numeric settings, list choices and check boxes on this form, and either returns to
' Form1 or writes the values to a fixed-width text file. The return button and the save button
' both hide Form7, Form9 and Form10. Saving works in a set order: it first clears one of two
' conflicting check boxes, then calls Sa_0, then asks for a path, then builds the whole file as
' one string and writes it in one step. Some rows read Form1's text boxes, so the inputs on both
' forms must convert to numbers for the save to finish.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Private Sub Button_Return_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Return.Click
        '前のFormを閉じる
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Me.Hide()
        Form1.Show()
        ' Checked is flipped away and back, so it ends as it was but changes twice, which raises
        ' its CheckedChanged event on the way back to Form1.
        If Form1.RadioButton_E.Checked Then
            Form1.RadioButton_E.Checked = False
            Form1.RadioButton_E.Checked = True
        Else
            Form1.RadioButton_E.Checked = True
            Form1.RadioButton_E.Checked = False
        End If
    End Sub

    Private Sub Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Save.Click
        'ユーザー入力値取出し
        If ListBox_L1.SelectedIndex = 0 Then
            If CheckBox_SP0.Checked Then
                MessageBox.Show(msg2_c03, "Caution", MessageBoxButtons.OK)
                CheckBox_SP0.Checked = False
            End If
        Else
            If CheckBox_F.Checked Then
                MessageBox.Show(msg2_c02, "Caution", MessageBoxButtons.OK)
                CheckBox_F.Checked = False
            End If
        End If

        Sa_0()

        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        ' From here on a failing statement stops the save and its error message is shown. The file
        ' is opened only once every value has converted, so nothing is written before that.
        On Error GoTo SaveError
        Dim x As DialogResult
        With SaveFileDialog1
            ' The dialog title follows the language chosen on Form1: English when RadioButton_E is
            ' checked, otherwise Japanese.
            If Form1.RadioButton_E.Checked Then
                .Title = "File selection"
            Else
                .Title = "ファイルの選択"
            End If
            .AddExtension = True
            .CheckFileExists = False
            .RestoreDirectory = True
            ' Only files matching wsf*.dat are listed, and wsf.dat is proposed as the name.
            ' RestoreDirectory puts the working directory back after the dialog closes.
            .Filter = "File pattern (wsf*.dat)|wsf*.dat"
            .FileName = "wsf.dat"
        End With
        x = SaveFileDialog1.ShowDialog
        ' Cancelling the dialog skips everything below, so nothing is written.
        If x = DialogResult.OK Then
            Dim strpath As String
            strpath = SaveFileDialog1.FileName
            Dim strname As String
            strname = System.IO.Path.GetFileName(strpath)
            '書き込む
            Dim s1 As String = "** wsf.dat"
            ' The text starts with a ** title line. Each block after it is one heading line
            ' starting with * and one data row, all joined with vbNewLine.
            Dim s As String = s1
            Dim s11 As String = "*     kstp      kskp        lp       clp(0,1)  crn(<1.0) kfl       kot       ity"
            s = s & vbNewLine & s11
            ' A list with no selection reports -1, which is written as 0, so an untouched list
            ' gives the same value as its first entry. The same mapping is repeated for each list
            ' index below.
            Dim sa As String = CStr(ListBox_G1.SelectedIndex)
            If sa = "-1" Then
                sa = "0"
            End If
            Dim sb As String = CInt(sa).ToString("0").Trim
            sa = CStr(NumericUpDown_G2.Text)
            ' NumericUpDown text goes through CInt, so a blank or non-numeric entry raises an
            ' error and jumps to SaveError before the file is opened.
            Dim sc As String = CInt(sa).ToString("#0").Trim
            sa = CStr(NumericUpDown_G3.Text)
            Dim sd As String = CInt(sa).ToString("#0").Trim
            sa = CStr(ListBox_G4.SelectedIndex)
            If sa = "-1" Then
                sa = "0"
            End If
            Dim se As String = CInt(sa).ToString("0").Trim
            sa = CStr(ListBox_G5.SelectedIndex)
            If sa = "-1" Then
                sa = "0"
            End If
            Dim sf As String = CInt(sa).ToString("0").Trim
            sa = CStr(TextBox_G6.Text)
            ' Single values are rounded to at most three decimals and keep at least one, so 2 is
            ' written as 2.0 and 0.12345 as 0.123.
            Dim sg As String = CSng(sa).ToString("0.0##").Trim
            sa = CStr(ListBox_G7.SelectedIndex)
            If sa = "-1" Then
                sa = "0"
            End If
            Dim sh As String = CInt(sa).ToString("0").Trim
            sa = CStr(NumericUpDown_G8.Text)
            Dim si As String = CInt(sa).ToString("#0").Trim
            sa = CStr(ListBox_G9.SelectedIndex)
            If sa = "-1" Then
                sa = "0"
            End If
            Dim sj As String = CInt(sa).ToString("0").Trim
            ' Each value is right-aligned in ten characters, except that se and sf share one
            ' field. se fills nine characters and sf the last one, so 0 and 1 give eight spaces
            ' then 01 under the clp(0,1) heading.
            sa = sb.PadLeft(10) + sc.PadLeft(10) + sd.PadLeft(10) + se.PadLeft(9) + sf.PadLeft(1) + sg.PadLeft(10) + sh.PadLeft(10) + si.PadLeft(10) + sj.PadLeft(10)
            s = s & vbNewLine & sa
            Dim s21 As String = "*     kpls        tw(um)  kdip       kdr(0-2)  dnt(um)   nd1       nd2"
            s = s & vbNewLine & s21
            sa = CStr(ListBox_L1.SelectedIndex)
            If sa = "-1" Then
                sa = "0"
            End If
            Dim sal As String = CInt(sa).ToString("0").Trim
            sa = CStr(TextBox_L2.Text)
            Dim sam As String = CSng(sa).ToString("##0.0###").Trim
            sa = CStr(ListBox_L3.SelectedIndex)
            If sa = "-1" Then
                sa = "0"
            End If
            Dim san As String = CInt(sa).ToString("0").Trim
            sa = CStr(ListBox_L4.SelectedIndex)
            If sa = "-1" Then
                sa = "0"
            End If
            Dim sao As String = CInt(sa).ToString("0").Trim
            sa = CStr(TextBox_L5.Text)
            Dim sap As String = CSng(sa).ToString("###0.0##").Trim
            ' L6 and L7 use the item text, not the index, so their entries must be integers. L6 is
            ' written with two digits, so 5 becomes 05.
            sa = CStr(ListBox_L6.Text)
            Dim saq As String = CInt(sa).ToString("00").Trim
            sa = CStr(ListBox_L7.Text)
            Dim par As String = CInt(sa).ToString("0").Trim
            sa = sal.PadLeft(10) + sam.PadLeft(10) + san.PadLeft(10) + sao.PadLeft(10) + sap.PadLeft(10) + saq.PadLeft(10) + par.PadLeft(10)
            s = s & vbNewLine & sa
            Dim s31 As String = "*     ksct        lx        ly        lz"
            s = s & vbNewLine & s31
            ' Each check box becomes 1 when checked and 0 otherwise.
            If CheckBox_SC0.Checked Then
                sa = "1"
            Else
                sa = "0"
            End If
            Dim sb1 As String = CInt(sa).ToString("0").Trim
            sa = NumericUpDown_SC1.Text
            Dim sc1 As String = CInt(sa).ToString("#0").Trim
            sa = NumericUpDown_SC2.Text
            Dim sd1 As String = CInt(sa).ToString("#0").Trim
            sa = NumericUpDown_SC3.Text
            Dim se1 As String = CInt(sa).ToString("#0").Trim
            sa = sb1.PadLeft(10) + sc1.PadLeft(10) + sd1.PadLeft(10) + se1.PadLeft(10)
            s = s & vbNewLine & sa
            Dim s41 As String = "*      kff       nff       thf(deg)  fif(deg)  krm       nrm       rm1(um)   rm2(um)"
            s = s & vbNewLine & s41
            ' sb1 to se1 are reused for each later row. Each of them is reassigned before its row
            ' is joined, so no value carries over from one row to the next.
            If CheckBox_F.Checked Then
                sb1 = "1"
            Else
                sb1 = "0"
            End If
            sa = NumericUpDown_F1.Text
            sc1 = CInt(sa).ToString("##0").Trim
            sa = TextBox_F2.Text
            sd1 = CSng(sa).ToString("###0.0##").Trim
            sa = TextBox_F3.Text
            se1 = CSng(sa).ToString("###0.0##").Trim
            Dim sf1 As String
            If CheckBox_SP0.Checked Then
                sf1 = "1"
            Else
                sf1 = "0"
            End If
            sa = CStr(CInt(NumericUpDown_SP1.Text))
            Dim sg1 As String = CInt(sa).ToString("##0").Trim
            sa = TextBox_SP2.Text
            Dim sh1 As String = CSng(sa).ToString("##0.0###").Trim
            sa = TextBox_SP3.Text
            Dim si1 As String = CSng(sa).ToString("##0.0###").Trim
            sa = sb1.PadLeft(10) + sc1.PadLeft(10) + sd1.PadLeft(10) + se1.PadLeft(10) + sf1.PadLeft(10) + sg1.PadLeft(10) + sh1.PadLeft(10) + si1.PadLeft(10)
            s = s & vbNewLine & sa
            Dim s51 As String = "*      wdx(um)   wdy(um)   dxy(um)    dz(um)"
            s = s & vbNewLine & s51
            ' This row and the stx row read Form1's text boxes, so invalid input there also stops
            ' the save at this point.
            sa = Form1.TextBox_A1.Text
            sb1 = CSng(sa).ToString("##0.0###").Trim
            sa = Form1.TextBox_A2.Text
            sc1 = CSng(sa).ToString("##0.0###").Trim
            sa = Form1.TextBox_A3.Text
            sd1 = CSng(sa).ToString("##0.0###").Trim
            sa = Form1.TextBox_A4.Text
            se1 = CSng(sa).ToString("##0.0###").Trim
            sa = sb1.PadLeft(10) + sc1.PadLeft(10) + sd1.PadLeft(10) + se1.PadLeft(10)
            s = s & vbNewLine & sa
            Dim s61 As String = "*      Lam(um)    th(deg)   fi(deg)   gm(deg)"
            s = s & vbNewLine & s61
            sa = TextBox_I1.Text
            sb1 = CSng(sa).ToString("##0.0###").Trim
            sa = TextBox_I2.Text
            sc1 = CSng(sa).ToString("###0.0##").Trim
            sa = TextBox_I3.Text
            sd1 = CSng(sa).ToString("###0.0##").Trim
            sa = TextBox_I4.Text
            se1 = CSng(sa).ToString("###0.0##").Trim
            sa = sb1.PadLeft(10) + sc1.PadLeft(10) + sd1.PadLeft(10) + se1.PadLeft(10)
            s = s & vbNewLine & sa
            Dim s71 As String = "*      wx0(um)   wy0(um)   xrm(rim)  yrm(rim)  sx0(um)   sy0(um)   kpx       kpy"
            s = s & vbNewLine & s71
            sa = TextBox_I5.Text
            sb1 = CSng(sa).ToString("##0.0###").Trim
            sa = TextBox_I6.Text
            sc1 = CSng(sa).ToString("##0.0###").Trim
            sa = TextBox_I7.Text
            sd1 = CSng(sa).ToString("##0.0###").Trim
            sa = TextBox_I8.Text
            se1 = CSng(sa).ToString("##0.0###").Trim
            sa = TextBox_I9.Text
            sf1 = CSng(sa).ToString("##0.0###").Trim
            sa = TextBox_Ia.Text
            sg1 = CSng(sa).ToString("##0.0###").Trim
            ' The kpx and kpy fields take the NumericUpDown text as displayed, without integer
            ' conversion.
            sh1 = NumericUpDown_Ib.Text
            si1 = NumericUpDown_Ic.Text
            sa = sb1.PadLeft(10) + sc1.PadLeft(10) + sd1.PadLeft(10) + se1.PadLeft(10) + sf1.PadLeft(10) + sg1.PadLeft(10) + sh1.PadLeft(10) + si1.PadLeft(10)
            s = s & vbNewLine & sa
            Dim s81 As String = "*      stx(um)   sty(um)   csx(um)   csy(um)"
            s = s & vbNewLine & s81
            sa = Form1.TextBox_S1.Text
            sb1 = CSng(sa).ToString("##0.0###").Trim
            sa = Form1.TextBox_S2.Text
            sc1 = CSng(sa).ToString("##0.0###").Trim
            sa = Form1.TextBox_S3.Text
            sd1 = CSng(sa).ToString("##0.0###").Trim
            sa = Form1.TextBox_S4.Text
            se1 = CSng(sa).ToString("##0.0###").Trim
            sa = sb1.PadLeft(10) + sc1.PadLeft(10) + sd1.PadLeft(10) + se1.PadLeft(10)
            s = s & vbNewLine & sa
            ' sa0 is appended unchanged after the last fixed row, with no heading of its own.
            s = s & vbNewLine & sa0
            ' The file is overwritten, not appended to, and is encoded as Shift_JIS. WriteLine
            ' ends the file with a newline.
            Dim sw As New System.IO.StreamWriter(strpath, False,
        System.Text.Encoding.GetEncoding("shift_jis"))
            sw.WriteLine(s)
            sw.Close()
        End If
        ' Exit Sub keeps a successful save from falling through into the error message.
        Exit Sub
SaveError:
        ' Err.Description reports the failing conversion or file error. The forms hidden and the
        ' check boxes cleared earlier stay that way.
        MessageBox.Show(Err.Description, "Caution", MessageBoxButtons.OK)
    End Sub

    Private Sub Form2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Tooltips stay visible for 5000 milliseconds, that is five seconds, while the pointer
        ' rests on a control.
        Me.ToolTip1.AutoPopDelay = 5000
    End Sub
End Class
