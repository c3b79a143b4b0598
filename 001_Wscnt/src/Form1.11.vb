' Handles part of Form1's interface: switching the language of the help text, applying the
' file-list filter, and choosing which of three drawing panels (a, b, c) is active. The language
' handler fills shared msg_ string fields and then binds them to controls through ToolTip1, so
' each tooltip shows whatever string its field holds at that moment. The panel handlers record the
' active panel in the shared field fcs, bring its picture box forward and highlight its label and
' path box. Several handlers end by copying the text of the checked filter box into
' FileListBox1.Pattern and refreshing the list, so the file listing follows the current filter.
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Japanese strings are loaded in the Else branch, which runs when this button becomes
    ''' unchecked; checking it clears J, whose handler loads the English ones. The tooltips are set
    ''' from the current strings in both cases.
    ''' </summary>
    Private Sub RadioButton_E_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_E.CheckedChanged
        ' Checking E clears J. This branch leaves every msg_ field as it was, so the tooltip block
        ' below reapplies whatever strings are current when it runs.
        If RadioButton_E.Checked Then
            RadioButton_J.Checked = False
        Else
            ' Assigning J.Checked raises J's CheckedChanged only if the value actually changes.
            ' When J is already checked, no event fires and only the strings in this branch are
            ' loaded.
            RadioButton_J.Checked = True

            ' fnt0 is a form-level font name set together with the messages, so it changes with
            ' the selected language.
            fnt0 = "ＭＳ 明朝"
            ' msg_c1 to msg_c7 are filled here, but none of them is bound to a tooltip in the
            ' block below.
            msg_c1 = "登録されたUSBドングル(セキュリティキー)が接続されていません。ファイルパターンが制限されます。"
            msg_c2 = "このファイルはフォーマットが誤っています。"
            msg_c3 = "このファイルは存在しません。"
            msg_c4 = "次のデータが見つかりません。"
            msg_c5 = "データ番号が対応しません。"
            msg_c6 = "ファイル容量が限界を超えました。終了します。"
            msg_c7 = "ファイル容量が限界を超えました。2000行の読み込みに制限します。"

            ' msg_1 to msg_80 are bound to controls in the block below, some shared across a
            ' control group. msg_36 is not assigned in this method.
            msg_1 = "指定ファイルを描画します。"
            msg_2 = "描画ページを戻します。"
            msg_3 = "描画べージを進めます。"
            msg_4 = "描画を中断します。"
            msg_5 = "ソフトを終了します。"
            msg_6 = "pthファイルを読み込み、過去の設定条件を再現します。"
            msg_7 = "描画結果の複製画像を作成します。"
            msg_8 = "描画結果をクリップボードにコピーします。"
            msg_9 = "描画結果を印刷します。"
            msg_10 = "表示される描画ページ数。"
            msg_11 = "描画ページのステップ数。"
            msg_11a = "鳥瞰図の高さ幅。"
            msg_11b = "鳥瞰図の傾き角。"
            msg_12 = "補助説明を英語表記します。"
            msg_13 = "補助説明を日本語表記します。"
            msg_14 = "画像の指定範囲の値を積分処理します。"
            msg_15 = "画像の指定範囲の値を積分処理した結果。"
            msg_16 = "画像解像度。"
            msg_17 = "等高線の表示域(最大側％値)。"
            msg_18 = "等高線の表示域(最小側％値)。"
            msg_19 = "等高線データの最大値。"
            msg_20 = "等高線データの最小値。"
            msg_21 = "等高値の最大側を固定します。"
            msg_22 = "等高値の最小側を固定します。"
            msg_23 = "連続描画。"
            msg_24 = "鳥瞰図描画。"
            msg_25 = "操作パネルを表示／非表示します。"
            msg_26 = "等高線を表示します。"
            msg_27 = "等高レベル線数。"
            msg_28 = "等高色なし。"
            msg_29 = "等高レベルを対数化します。"
            msg_30 = "等高レベルの対数指数。"

            msg_31 = "描画結果を上下反転して表示します。"
            msg_32 = "描画結果を左右反転して表示します。"
            msg_32a = "描画結果を高低反転して表示します。"
            msg_32b = "ｘ軸とｙ軸を入れ替えます。"
            msg_33 = "ハイトメータを表示します。"
            msg_34 = "寸法補助線を表示します。"
            msg_35 = "等高色を補間処理します。"

            msg_37 = "水色⇔赤の色変化。"
            msg_38 = "青⇔赤の色変化。"
            msg_39 = "白⇔赤の色変化。"
            msg_40 = "白⇔緑の色変化。"
            msg_41 = "白⇔青の色変化。"
            msg_42 = "白⇔黒の色変化。"


            msg_43 = "ファイル選択用のドライブリスト。"
            msg_44 = "ファイル選択用のディレクトリリスト。"
            msg_45 = "ファイル選択用のファイルリスト。"
            msg_46 = "ファイル選択用の拡張子フィルター。"
            msg_47 = "拡張子フィルターの変更を反映します。"
            msg_48 = "描画結果のｘ方向拡大比。"
            msg_49 = "描画結果のｙ方向拡大比。"
            msg_50 = "描画結果の全体拡大率。"

            msg_51 = "画像拡大時の画面サイズを制限します。"
            msg_52 = "軸ラベル文字サイズ。"
            msg_53 = "軸目盛文字サイズ。"
            msg_54 = "ハイトメータ文字サイズ。"
            msg_55 = "文字スタイル。"
            msg_56 = "文字フォント。"

            msg_57 = "構造線の等高レベル線数。"
            msg_58 = "構造線の等高レベル線の太さ。"
            msg_59 = "構造線の等高レベル線の色。"

            msg_60 = "描画対象として選択します。"
            msg_61 = "描画データのパスとファイル名。"
            msg_62 = "左ボックスの内容が長い場合、横スライドします。"
            msg_63 = "描画ファイルの内容を表示します。"
            msg_64 = "表示される描画ページ数。"

            msg_65 = "構造線の表示。"
            msg_66 = "構造線描画データのパスとファイル名。"
            msg_67 = "構造線ファイルの内容を表示します。"
            msg_68 = "表示される構造線の描画ページ数。"
            msg_69 = "構造線描画ページを同期させます。"
            msg_70 = "座標の種類（方形／円）。"

            msg_71 = "横軸タイトル。"
            msg_72 = "原点が横軸の中間／左端にします。"
            msg_73 = "横軸目盛り線単位。"
            msg_74 = "横軸目盛り線の変位幅。"
            msg_75 = "横軸目盛りの少数点以下の桁数。"
            msg_76 = "縦軸タイトル。"
            msg_77 = "原点が縦軸の中間／下端にします。"
            msg_78 = "縦軸目盛り線単位。"
            msg_79 = "縦軸目盛り線の変位幅。"
            msg_80 = "縦軸目盛りの少数点以下の桁数。"
        End If

            ' This block sits outside the If, so it runs when E is checked and when it is
            ' unchecked. SetToolTip replaces any earlier text for a control, so repeated language
            ' switches do not pile up entries.
            ToolTip1.SetToolTip(Button_draw, msg_1)
            ToolTip1.SetToolTip(Button8a, msg_2)
            ToolTip1.SetToolTip(Button8b, msg_3)
            ToolTip1.SetToolTip(Button_stop, msg_4)
            ToolTip1.SetToolTip(Button_exit, msg_5)
            ToolTip1.SetToolTip(Button6, msg_6)
            ToolTip1.SetToolTip(Button1, msg_7)
            ToolTip1.SetToolTip(Button5, msg_8)
            ToolTip1.SetToolTip(Button7, msg_9)

            ToolTip1.SetToolTip(TextBox4, msg_10)
            ToolTip1.SetToolTip(NumericUpDown3, msg_11)
            ToolTip1.SetToolTip(NumericUpDown7, msg_11a)
            ToolTip1.SetToolTip(NumericUpDown8, msg_11b)
            ToolTip1.SetToolTip(RadioButton_E, msg_12)
            ToolTip1.SetToolTip(RadioButton_J, msg_13)
            ToolTip1.SetToolTip(Button11, msg_14)
            ToolTip1.SetToolTip(TextBox2, msg_15)
            ToolTip1.SetToolTip(TextBox1, msg_16)
            ToolTip1.SetToolTip(TextBox1_a, msg_17)
            ToolTip1.SetToolTip(TextBox1_b, msg_18)
            ToolTip1.SetToolTip(TextBox0_a, msg_19)
            ToolTip1.SetToolTip(TextBox0_b, msg_20)
            ToolTip1.SetToolTip(CheckBox4a, msg_21)
            ToolTip1.SetToolTip(CheckBox4b, msg_22)
            ToolTip1.SetToolTip(CheckBox1, msg_23)
            ToolTip1.SetToolTip(BirdEye, msg_24)
            ToolTip1.SetToolTip(Button3, msg_25)
            ToolTip1.SetToolTip(CheckBox3, msg_26)
            ToolTip1.SetToolTip(NumericUpDown2, msg_27)
            ToolTip1.SetToolTip(CheckBox2, msg_28)
            ToolTip1.SetToolTip(CheckBox7, msg_29)
            ToolTip1.SetToolTip(NumericUpDown9, msg_30)
            ' The control suffixes do not follow message order: CheckBox1f and CheckBox1g take
            ' msg_32a and msg_32b after CheckBox1e takes msg_35. Match controls to messages by
            ' these lines, not by sequence.
            ToolTip1.SetToolTip(CheckBox1a, msg_31)
            ToolTip1.SetToolTip(CheckBox1b, msg_32)
            ToolTip1.SetToolTip(CheckBox1c, msg_33)
            ToolTip1.SetToolTip(CheckBox1d, msg_34)
            ToolTip1.SetToolTip(CheckBox1e, msg_35)
            ToolTip1.SetToolTip(CheckBox1f, msg_32a)
            ToolTip1.SetToolTip(CheckBox1g, msg_32b)
            ToolTip1.SetToolTip(RadioButton6, msg_37)
            ToolTip1.SetToolTip(RadioButton1, msg_38)
            ToolTip1.SetToolTip(RadioButton2, msg_39)
            ToolTip1.SetToolTip(RadioButton3, msg_40)
            ToolTip1.SetToolTip(RadioButton4, msg_41)
            ToolTip1.SetToolTip(RadioButton5, msg_42)

            ToolTip1.SetToolTip(DriveListBox1, msg_43)
            ToolTip1.SetToolTip(DirListBox1, msg_44)
            ToolTip1.SetToolTip(FileListBox1, msg_45)
            ' The four filter text boxes share msg_46, one box per filter radio button a to d.
            ' These are the same boxes that Button2_Click and the panel handlers read into
            ' FileListBox1.Pattern.
            ToolTip1.SetToolTip(TextBox_a, msg_46)
            ToolTip1.SetToolTip(TextBox_b, msg_46)
            ToolTip1.SetToolTip(TextBox_c, msg_46)
            ToolTip1.SetToolTip(TextBox_d, msg_46)
            ToolTip1.SetToolTip(Button2, msg_47)

            ToolTip1.SetToolTip(TextBox_ax, msg_48)
            ToolTip1.SetToolTip(TextBox_ay, msg_49)
            ToolTip1.SetToolTip(NumericUpDown1, msg_50)

            ToolTip1.SetToolTip(CheckBox4, msg_51)
            ToolTip1.SetToolTip(NumericUpDown_L, msg_52)
            ToolTip1.SetToolTip(NumericUpDown_N, msg_53)
            ToolTip1.SetToolTip(NumericUpDown_N2, msg_54)
            ToolTip1.SetToolTip(ComboBoxS, msg_55)
            ToolTip1.SetToolTip(ComboBoxF, msg_56)

            ToolTip1.SetToolTip(NumericUpDown5, msg_57)
            ToolTip1.SetToolTip(NumericUpDown4, msg_58)
            ToolTip1.SetToolTip(ComboBox1, msg_59)

            ' From here on, controls come in a, b, c triplets, one per drawing panel, and each
            ' member of a triplet gets the same message. Adding a control to one panel means
            ' adding a line for it in the matching group.
            ToolTip1.SetToolTip(Label1a, msg_60)
            ToolTip1.SetToolTip(Label1b, msg_60)
            ToolTip1.SetToolTip(Label1c, msg_60)

            ToolTip1.SetToolTip(TextBox1a, msg_61)
            ToolTip1.SetToolTip(TextBox1b, msg_61)
            ToolTip1.SetToolTip(TextBox1c, msg_61)

            ToolTip1.SetToolTip(Button9a, msg_62)
            ToolTip1.SetToolTip(Button9b, msg_62)
            ToolTip1.SetToolTip(Button9c, msg_62)

            ' The Button10 triplet reuses msg_62, the same message as the Button9 triplet.
            ToolTip1.SetToolTip(Button10a, msg_62)
            ToolTip1.SetToolTip(Button10b, msg_62)
            ToolTip1.SetToolTip(Button10c, msg_62)

            ToolTip1.SetToolTip(Button1a, msg_63)
            ToolTip1.SetToolTip(Button1b, msg_63)
            ToolTip1.SetToolTip(Button1c, msg_63)

            ToolTip1.SetToolTip(TextBox4a, msg_64)
            ToolTip1.SetToolTip(TextBox4b, msg_64)
            ToolTip1.SetToolTip(TextBox4c, msg_64)

            ToolTip1.SetToolTip(CheckBox6a, msg_65)
            ToolTip1.SetToolTip(CheckBox6b, msg_65)
            ToolTip1.SetToolTip(CheckBox6c, msg_65)

            ToolTip1.SetToolTip(TextBox6a, msg_66)
            ToolTip1.SetToolTip(TextBox6b, msg_66)
            ToolTip1.SetToolTip(TextBox6c, msg_66)

            ToolTip1.SetToolTip(Button3a, msg_67)
            ToolTip1.SetToolTip(Button3b, msg_67)
            ToolTip1.SetToolTip(Button3c, msg_67)

            ToolTip1.SetToolTip(TextBox7a, msg_68)
            ToolTip1.SetToolTip(TextBox7b, msg_68)
            ToolTip1.SetToolTip(TextBox7c, msg_68)

            ToolTip1.SetToolTip(CheckBox5a, msg_69)
            ToolTip1.SetToolTip(CheckBox5b, msg_69)
            ToolTip1.SetToolTip(CheckBox5c, msg_69)

            ToolTip1.SetToolTip(ComboBox2a, msg_70)
            ToolTip1.SetToolTip(ComboBox2b, msg_70)
            ToolTip1.SetToolTip(ComboBox2c, msg_70)

            ToolTip1.SetToolTip(TextBox_xa, msg_71)
            ToolTip1.SetToolTip(TextBox_xb, msg_71)
            ToolTip1.SetToolTip(TextBox_xc, msg_71)
            ToolTip1.SetToolTip(CheckBox4xa, msg_72)
            ToolTip1.SetToolTip(CheckBox4xb, msg_72)
            ToolTip1.SetToolTip(CheckBox4xc, msg_72)
            ToolTip1.SetToolTip(TextBox_dxa, msg_73)
            ToolTip1.SetToolTip(TextBox_dxb, msg_73)
            ToolTip1.SetToolTip(TextBox_dxc, msg_73)
            ToolTip1.SetToolTip(TextBox_sxa, msg_74)
            ToolTip1.SetToolTip(TextBox_sxb, msg_74)
            ToolTip1.SetToolTip(TextBox_sxc, msg_74)
            ToolTip1.SetToolTip(NumericUpDown_xa, msg_75)
            ToolTip1.SetToolTip(NumericUpDown_xb, msg_75)
            ToolTip1.SetToolTip(NumericUpDown_xc, msg_75)

            ToolTip1.SetToolTip(TextBox_ya, msg_76)
            ToolTip1.SetToolTip(TextBox_yb, msg_76)
            ToolTip1.SetToolTip(TextBox_yc, msg_76)
            ToolTip1.SetToolTip(CheckBox4ya, msg_77)
            ToolTip1.SetToolTip(CheckBox4yb, msg_77)
            ToolTip1.SetToolTip(CheckBox4yc, msg_77)
            ToolTip1.SetToolTip(TextBox_dya, msg_78)
            ToolTip1.SetToolTip(TextBox_dyb, msg_78)
            ToolTip1.SetToolTip(TextBox_dyc, msg_78)
            ToolTip1.SetToolTip(TextBox_sya, msg_79)
            ToolTip1.SetToolTip(TextBox_syb, msg_79)
            ToolTip1.SetToolTip(TextBox_syc, msg_79)
            ToolTip1.SetToolTip(NumericUpDown_ya, msg_80)
            ToolTip1.SetToolTip(NumericUpDown_yb, msg_80)
            ToolTip1.SetToolTip(NumericUpDown_yc, msg_80)
    End Sub

    Private Sub RadioButton_d_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_d.CheckedChanged
        ' CheckedChanged also fires when d is unchecked. The test ignores that event, so only a
        ' newly selected filter writes the pattern.
        If RadioButton_d.Checked Then
            FileListBox1.Pattern = TextBox_d.Text
            FileListBox1.Refresh()
        End If
    End Sub

    Private Sub CheckBox5a_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox5a.CheckedChanged
        ' Stops CheckBox5a from staying checked while CheckBox6a is off. The forced False raises
        ' this handler once more; that second call finds the box already False and raises no
        ' further event.
        If CheckBox6a.Checked = False Then CheckBox5a.Checked = False
    End Sub

    Private Sub Label1b_Click(sender As Object, e As EventArgs) Handles Label1b.Click
        ' fcs records panel 2 as active. TextBox4 is loaded from that panel's page box, TextBox4b,
        ' so the shared page display shows panel b's value.
        fcs = 2
        TextBox4.Text = TextBox4b.Text
        PictureBoxB.BringToFront()
        ' Button3 is raised after PictureBoxB. In the reverse order the picture box would cover
        ' it.
        Button3.BringToFront()
        ' Each of the three labels is set explicitly rather than only the previous one being
        ' reset, so the tint is right whichever panel was active before.
        Label1a.BackColor = Color.FromName("White")
        Label1b.BackColor = Color.FromArgb(255, 192, 192)
        Label1c.BackColor = Color.FromName("White")

        ' All three TextBox6 boxes are reset to white, while only the active TextBox1 box gets the
        ' lemon chiffon highlight.
        TextBox6a.BackColor = Color.FromName("White")
        TextBox6b.BackColor = Color.FromName("White")
        TextBox6c.BackColor = Color.FromName("White")

        TextBox1a.BackColor = Color.FromName("White")
        TextBox1b.BackColor = Color.FromName("lemonChiffon")
        TextBox1c.BackColor = Color.FromName("White")

        ' Reapplies the filter of the checked radio button. If none of a to d is checked, Pattern
        ' keeps its old value, but the list is still refreshed.
        If RadioButton_a.Checked Then
            FileListBox1.Pattern = TextBox_a.Text
        ElseIf RadioButton_b.Checked Then
            FileListBox1.Pattern = TextBox_b.Text
        ElseIf RadioButton_c.Checked Then
            FileListBox1.Pattern = TextBox_c.Text
        ElseIf RadioButton_d.Checked Then
            FileListBox1.Pattern = TextBox_d.Text
        End If
        FileListBox1.Refresh()

    End Sub

    Private Sub Label1c_Click(sender As Object, e As EventArgs) Handles Label1c.Click
        ' Same steps as Label1b_Click for panel 3: fcs is set to 3, the page count comes from
        ' TextBox4c, and Button3 is raised above PictureBoxC.
        fcs = 3
        TextBox4.Text = TextBox4c.Text
        PictureBoxC.BringToFront()
        Button3.BringToFront()

        Label1a.BackColor = Color.FromName("White")
        Label1b.BackColor = Color.FromName("White")
        Label1c.BackColor = Color.FromArgb(255, 192, 192)

        TextBox6a.BackColor = Color.FromName("White")
        TextBox6b.BackColor = Color.FromName("White")
        TextBox6c.BackColor = Color.FromName("White")

        TextBox1a.BackColor = Color.FromName("White")
        TextBox1b.BackColor = Color.FromName("White")
        TextBox1c.BackColor = Color.FromName("lemonChiffon")

        ' This filter chain also appears in Label1b_Click and Button2_Click. A change to how the
        ' pattern is chosen must be made in all three places.
        If RadioButton_a.Checked Then
            FileListBox1.Pattern = TextBox_a.Text
        ElseIf RadioButton_b.Checked Then
            FileListBox1.Pattern = TextBox_b.Text
        ElseIf RadioButton_c.Checked Then
            FileListBox1.Pattern = TextBox_c.Text
        ElseIf RadioButton_d.Checked Then
            FileListBox1.Pattern = TextBox_d.Text
        End If
        FileListBox1.Refresh()

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Applies the text now in the checked filter box. Among the handlers here, edits to
        ' TextBox_a through TextBox_d take effect only through this button, a panel label click,
        ' or newly checking RadioButton_d.
        If RadioButton_a.Checked Then
            FileListBox1.Pattern = TextBox_a.Text
        ElseIf RadioButton_b.Checked Then
            FileListBox1.Pattern = TextBox_b.Text
        ElseIf RadioButton_c.Checked Then
            FileListBox1.Pattern = TextBox_c.Text
        ElseIf RadioButton_d.Checked Then
            FileListBox1.Pattern = TextBox_d.Text
        End If
        FileListBox1.Refresh()
        ' Returns the button to the standard control colour once the filter has been applied.
        Button2.BackColor = SystemColors.Control
    End Sub
End Class
