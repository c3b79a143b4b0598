' Form3 is a settings window that either hands control back to Form1 or saves its values to a
' file. Return and Save both hide Form7, Form9 and Form10 first. Save reads values from this
' form's controls and from Form1's text boxes, and builds the whole file as one string. The file
' has header lines starting with "*", each followed by a row of fixed 10-character, right-aligned
' columns. Form1's English radio button chooses the language of the dialog title.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    Private Sub Button_Return_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Return.Click
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()
        Me.Hide()
        Form1.Show()
        ' The radio button is flipped away from its current state and back again, so its Checked
        ' value changes twice and ends where it started. Any CheckedChanged handling on Form1
        ' therefore runs again when the form is shown.
        If Form1.RadioButton_E.Checked = True Then
            Form1.RadioButton_E.Checked = False
            Form1.RadioButton_E.Checked = True
        Else
            Form1.RadioButton_E.Checked = True
            Form1.RadioButton_E.Checked = False
        End If
    End Sub

#Region "保存"
    Private Sub Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save.Click
        ' Sa_0 runs before the dialog opens, so it runs even when the user cancels.
        Sa_0()
        Form7.Hide()
        Form9.Hide()
        Form10.Hide()

        ' A field that CSng or CInt cannot convert, or a file that cannot be opened, stops the
        ' save and shows the error message. The file is opened only after every value converted.
        On Error GoTo SaveError

        Dim r1 As Object = CreateObject("Scripting.FileSystemObject")
        Dim r2 As DialogResult
        Dim stt, s1, s2, s3, s4, s5, s6, sn As String

        With SaveFileDialog1

            If Form1.RadioButton_E.Checked = True Then
                .Title = "File selection"
            Else
                .Title = "ファイルの選択"
            End If
            .CheckFileExists = False
            .RestoreDirectory = True
            .Filter = "File pattern (wsr*.dat)|wsr*.dat"
            .FileName = "wsr.dat"

        End With

        'ダイアログを表示する
        '[OK]ボタンがクリックされたとき、SaveFileDialogクラスのファイル保存ダイアログを選択したファイル名
        'を表示する
        r2 = SaveFileDialog1.ShowDialog()
        ' Cancel writes nothing and goes straight to Exit Sub.
        If r2 = DialogResult.OK Then

            Dim fn As String = SaveFileDialog1.FileName

            Dim fjr As String
            Dim wfn As String

            fjr = System.IO.Path.GetFileName(fn)

            wfn = fn

            stt = "** wsr.dat"
            sn = stt
            stt = "*       hm       trc        wb(um)   kfl(0,1)  kot       ity"
            sn = sn & vbCrLf & stt

            stt = TextBox_G1.Text
            ' The "##0.0###" format keeps at least one and at most four decimals. For example,
            ' 3.14159 gives "3.1416" and 12 gives "12.0". PadLeft(10) then turns "12.0" into six
            ' spaces followed by "12.0".
            s1 = CSng(stt).ToString("##0.0###").Trim
            stt = TextBox_G2.Text
            s2 = CSng(stt).ToString("##0.0###").Trim
            stt = TextBox_G3.Text
            s3 = CSng(stt).ToString("##0.0###").Trim
            ' SelectedIndex is stored as text, and -1 means nothing is selected. That case is
            ' written as 0, so an empty list box saves the same value as its first item.
            stt = ListBox_G4.SelectedIndex
            If stt = "-1" Then stt = "0"
            s4 = CInt(stt).ToString("0").Trim
            stt = NumericUpDown_G5.Text
            s5 = CInt(stt).ToString("#0").Trim
            stt = ListBox_G6.SelectedIndex
            If stt = "-1" Then stt = "0"
            s6 = CInt(stt).ToString("0").Trim
            stt = s1.PadLeft(10) & s2.PadLeft(10) & s3.PadLeft(10) & s4.PadLeft(10) & s5.PadLeft(10) & s6.PadLeft(10)

            sn = sn & vbCrLf & stt

            stt = "*      wdx(um)   wdy(um)   dxy(um)    dz(um)"
            sn = sn & vbCrLf & stt

            stt = Form1.TextBox_A1.Text
            s1 = CSng(stt).ToString("##0.0###").Trim
            stt = Form1.TextBox_A2.Text
            s2 = CSng(stt).ToString("##0.0###").Trim
            stt = Form1.TextBox_A3.Text
            s3 = CSng(stt).ToString("##0.0###").Trim
            stt = Form1.TextBox_A4.Text
            ' The fourth value of this row goes through s5, and the row is built from s1, s2, s3
            ' and s5.
            s5 = CSng(stt).ToString("##0.0###").Trim

            stt = s1.PadLeft(10) & s2.PadLeft(10) & s3.PadLeft(10) & s5.PadLeft(10)
            sn = sn & vbCrLf & stt

            stt = "*      Lam(um)    th(deg)   fi(deg)   gm(deg) "
            sn = sn & vbCrLf & stt

            stt = TextBox_I1.Text
            s1 = CSng(stt).ToString("##0.0###").Trim
            stt = TextBox_I2.Text
            ' The angle fields use "###0.0##", which allows up to three decimals. For example,
            ' 30.12345 gives "30.123".
            s2 = CSng(stt).ToString("###0.0##").Trim
            stt = TextBox_I3.Text
            s3 = CSng(stt).ToString("###0.0##").Trim
            stt = TextBox_I4.Text
            s4 = CSng(stt).ToString("###0.0##").Trim

            stt = s1.PadLeft(10) & s2.PadLeft(10) & s3.PadLeft(10) & s4.PadLeft(10)
            sn = sn & vbCrLf & stt

            stt = "*      alx       aly       sx0(um)   sy0(um)"
            sn = sn & vbCrLf & stt

            stt = TextBox_I5.Text
            s1 = CSng(stt).ToString("##0.0###").Trim
            stt = TextBox_I6.Text
            s2 = CSng(stt).ToString("##0.0###").Trim
            stt = TextBox_I7.Text
            s3 = CSng(stt).ToString("##0.0###").Trim
            stt = TextBox_I8.Text
            s4 = CSng(stt).ToString("##0.0###").Trim

            stt = s1.PadLeft(10) & s2.PadLeft(10) & s3.PadLeft(10) & s4.PadLeft(10)
            sn = sn & vbCrLf & stt

            stt = "*      stx(um)   sty(um)   csx(um)   csy(um)"
            sn = sn & vbCrLf & stt

            stt = Form1.TextBox_S1.Text
            s1 = CSng(stt).ToString("##0.0###").Trim
            stt = Form1.TextBox_S2.Text
            s2 = CSng(stt).ToString("##0.0###").Trim
            stt = Form1.TextBox_S3.Text
            s3 = CSng(stt).ToString("##0.0###").Trim
            stt = Form1.TextBox_S4.Text
            s4 = CSng(stt).ToString("##0.0###").Trim

            stt = s1.PadLeft(10) & s2.PadLeft(10) & s3.PadLeft(10) & s4.PadLeft(10)
            sn = sn & vbCrLf & stt
            ' The text in sa0 is added after the last data row.
            sn = sn & vbCrLf & sa0
            ' The False argument overwrites any existing file instead of appending to it. The text
            ' is encoded as Shift_JIS, and WriteLine adds one final line break.
            Dim sr As New System.IO.StreamWriter(wfn, False, System.Text.Encoding.GetEncoding("shift_jis"))
            sr.WriteLine(sn)
            sr.Close()
        End If
        ' Exit Sub keeps a successful save from reaching the error message.
        Exit Sub

SaveError:
        ' The caption is "Caution" in English whichever language is selected.
        MessageBox.Show(Err.Description, "Caution", MessageBoxButtons.OK)

    End Sub


#End Region

    Private Sub Form3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' AutoPopDelay is measured in milliseconds.
        Me.ToolTip1.AutoPopDelay = 5000 ' 5秒間表示する

    End Sub

End Class
