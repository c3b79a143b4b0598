Imports System.Text
Imports System.Math
Imports HScrolledListBox
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Switches the interface language. The help windows are hidden whichever button ends up
    ''' checked. Only the branch where RadioButton_E is unchecked loads the Japanese texts and
    ''' tooltips; the English branch only unchecks RadioButton_J.
    ''' </summary>
    Private Sub RadioButton_E_CheckedChanged(sender As Object, e As EventArgs)
        ' Form7, Form9 and Form10 are reached through their default instances, so touching one
        ' that has not been opened yet creates it. Hiding runs on both branches, before any text
        ' changes.
        Form7.Hide()
        ' Form9 is hidden here, and its TextBox1 font and its tooltips are replaced further down,
        ' so on the Japanese path those changes are made while the window is not shown.
        Form9.Hide()
        ' Form10 is only hidden in this handler. Neither branch sets a font, text or tooltip on
        ' it, so switching language leaves its contents as they were.
        Form10.Hide()
        ' The two language buttons are kept opposite by setting the other one directly, not by
        ' relying on their container.
        If RadioButton_E.Checked = True Then
            ' Assigning Checked raises RadioButton_J's CheckedChanged event only when the value
            ' really changes. If J is already False, nothing fires. Any handler wired to J
            ' therefore runs inside this one, before this handler returns.
            RadioButton_J.Checked = False
        Else
            ' CheckedChanged fires on both transitions, so this Else runs when RadioButton_E goes
            ' from checked to unchecked. Setting J to True here can raise J's own CheckedChanged
            ' before any message field below is assigned. Code running in that event would still
            ' see the message values from before the switch.
            RadioButton_J.Checked = True
            ' fnt0 is a field, so the Japanese face stays in it after this handler returns. Only
            ' the Japanese path sets these help box fonts. The English path leaves the TextBox1 of
            ' Form7 and Form9 with whatever font they already have.
            fnt0 = "ＭＳ 明朝" : Form7.TextBox1.Font = New Font(fnt0, 10, FontStyle.Regular)
            ' A new Font object is built on every switch to Japanese, 10 point and Regular, for
            ' each of the two help text boxes. The previous Font objects are simply replaced on
            ' the controls.
            Form9.TextBox1.Font = New Font(fnt0, 10, FontStyle.Regular)
            ' ListBox1.SelectedIndex picks the solver-specific texts. Index 0 gives the wsf set
            ' (wsf1.out) and 1 gives the wsr set (wsr.out, wsr1.out). Every other index, including
            ' -1 when nothing is selected, falls through to the wsb set. The branches do not
            ' assign the same fields: index 0 sets msg1_b00a, msg1_b03 and msg1_b03a, index 1 sets
            ' msg1_b01a, and the last branch sets none of these. Those fields keep whatever value
            ' they held before this handler ran.
            If ListBox1.SelectedIndex = 0 Then
                ' For wsf, dxy is the spacing in both x and y. For the other two solvers it is
                ' only the target for the larger side, with the actual value reported in wsr.out
                ' or wsb.out.
                msg1_a03 = "dxy：ｘ及びｙ方向のグリッド間隔(μm)。波長の1/4 以下となることが好ましい。"
                ' Worked example of the rule in this text: tk=1.0 μm with dz=0.3 μm gives
                ' tk/dz=3.33, which is rounded up to 4. The layer is then split into 4 steps of
                ' 0.25 μm. When tk/dz is already whole, dz is used as given.
                msg1_a04 = "dz：ｚ方向グリッド間隔(μm)。波長の1/4 以下となることが好ましい。tk(層厚)/dzが整数にならない層ではtk/dzを切り上げた整数でtkを等分割する間隔になる。"
                ' For wsf, ko=1 materials also feed the frequency analysis outputs flow_t.out and
                ' flow_f.out. The wsr and wsb texts mention only wsr1.out and wsb1.out.
                msg1_m06 = "ko：ko=1で指定された材料は検出光量をwsf1.outに、周波数分析の場合はその結果をflow_t.out、flow_f.outに出力する。"
                ' Worked case of the cos(th) rule in this text. th=0 gives cos=1, which is at
                ' least 0, so the source sits on the -z boundary. th=180 gives cos=-1, so it sits
                ' on the +z boundary. For wsf, i_xy.out holds time-averaged boundary
                ' distributions, and i_xy_t.out holds the source-plane distribution repeated over
                ' time.
                msg1_b00 = "kl=0：光源は指定層には配置されていない。全てがこの条件の場合はcos(th)>=0は-z境界面、cos(th)<0は+z境界面が光源位置。i_xy.outには各層の境界面の強度分布(時間平均)が下面側(-z)から上面側(+z)に重ねて出力される。i_xy_t.outには光源位置の強度分布が時間毎に重ねて出力される。"
                ' For wsf, kl=1 puts the source on the mid-plane of the chosen layer, and msg2_i02
                ' repeats this rule. The wsr text msg1_b01a and msg3_i00 instead use the lower or
                ' upper face of the layer, so the same kl value means a different z position per
                ' solver.
                msg1_b00a = "kl=1：指定層の中間面に光源が配置される。i_xy.outには光源位置及び各層の境界面の強度分布(時間平均)が下面側(-z)から上面側(+z)に重ねて出力される。i_xy_t.outには光源位置の強度分布が時間毎に重ねて出力される。"
                ' kl=2 and kl=3 are described only in this wsf branch. Each sends the top or
                ' bottom face of the chosen layer to i_xy_t.out as a time series, stacked with the
                ' other sections.
                msg1_b03 = "kl=2：指定層の上面の強度分布が時間毎に重ねてi_xy_t.outに出力される。各断面の分布結果をWscntで分別して描画する場合の設定例を図下に示す。"
                msg1_b03a = "kl=3：指定層の下面の強度分布が時間毎に重ねてi_xy_t.outに出力される。各断面の分布結果をWscntで分別して描画する場合の設定例を図下に示す。"
                ' In the wsf branch the text marks kp as not functional. Only the wsb branch
                ' further down gives kp a meaning.
                msg1_b05 = "kp：未機能"
                ' Every section text in this handler shares the same header rule. Worked number: a
                ' header with A=-3 and B=5, and a matrix entry C=120, gives a true value of
                ' (120+5)·10^-3 = 0.125. The offset B lets negative true values be written as
                ' positive integers C.
                msg1_t06 = "m_z045.out：材料番号のｚ軸を含みｚ軸の周りに４５度回転した断面分布。" & vbCrLf & _
                       "　各分布の１行目：列数(ｒ方向)、行数(ｚ方向)、ｒ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
                msg1_t07 = "m_z135.out：材料番号のｚ軸を含みｚ軸の周りに１３５度回転した断面分布。" & vbCrLf & _
                       "　各分布の１行目：列数(ｒ方向)、行数(ｚ方向)、ｒ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
                msg1_t11 = "n_z045.out：屈折率のｚ軸を含みｚ軸の周りに４５度回転した断面分布。" & vbCrLf & _
                       "　各分布の１行目：列数(ｒ方向)、行数(ｚ方向)、ｒ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
                msg1_t12 = "n_z135.out：屈折率のｚ軸を含みｚ軸の周りに１３５度回転した断面分布。" & vbCrLf & _
                       "　各分布の１行目：列数(ｒ方向)、行数(ｚ方向)、ｒ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
                msg1_t16 = "k_z045.out：消衰係数のｚ軸を含みｚ軸の周りに４５度回転した断面分布。" & vbCrLf & _
                       "　各分布の１行目：列数(ｒ方向)、行数(ｚ方向)、ｒ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
                msg1_t17 = "k_z135.out：消衰係数のｚ軸を含みｚ軸の周りに１３５度回転した断面分布。" & vbCrLf & _
                       "　各分布の１行目：列数(ｒ方向)、行数(ｚ方向)、ｒ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            ElseIf ListBox1.SelectedIndex = 1 Then
                ' The wsr dxy text does not carry the quarter-wavelength recommendation that the
                ' wsf and wsb dxy texts include.
                msg1_a03 = "dxy：ｘ又はｙ方向のグリッド間隔の大きい側の目標値(μm)。正確な間隔はwsr.outのdx/dyに表示される。"
                ' This dz text is identical to the wsb one at msg1_a04 below. Unlike the wsf dz
                ' text, it gives no quarter-wavelength recommendation.
                msg1_a04 = "dz：ｚ方向グリッド間隔(μm)。tk(層厚)/dz が整数にならない層ではtk/dz を切り上げた整数でtkを等分割する間隔になる。"
                msg1_m06 = "ko：ko=1で指定された材料は検出光量をwsr1.outにする。"
                ' The wsr kl=0 text names the boundary positions explicitly as z=0 and z=Σtk.
                ' Worked number: layers of tk 0.5, 1.0 and 0.5 μm put the +z boundary at z=2.0 μm.
                ' Unlike the wsf text, it mentions no i_xy_t.out time series.
                msg1_b00 = "kl=0：光源は指定層には配置されていない。全てがこの条件の場合はcos(th)>=0は-z境界面(z=0)、cos(th)<0は+z境界面(z=Σtk)が光源位置。i_xy.outには各層の境界面の強度分布が下面側(-z)から上面側(+z)に重ねて出力される。"
                ' Worked case: th=30 gives cos(th)≈0.87>0, so the source goes on the lower face of
                ' layer k. th=150 gives cos(th)≈-0.87, so it goes on the upper face.
                msg1_b01a = "kl=1 : cos(th)>0では指定層(ｋ層)の下面、coth(th)<0では上面に光源が配置される。i_xy.outには各層の境界面の強度分布が下面側(-z)から上面側(+z)に重ねて出力される。"
                msg1_b05 = "kp：未機能"
                ' Unlike the index 0 texts, the wsr and wsb texts add "(dx=dy)" to the 45 and 135
                ' degree sections. For these solvers dxy is only a target for the larger spacing
                ' (see msg1_a03), so dx and dy can differ.
                msg1_t06 = "m_z045.out：材料番号のｚ軸を含みｚ軸の周りに４５度(dx=dyの場合)回転した断面分布。" & vbCrLf & _
                       "　各分布の１行目：列数(ｒ方向)、行数(ｚ方向)、ｒ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
                msg1_t07 = "m_z135.out：材料番号のｚ軸を含みｚ軸の周りに１３５度(dx=dyの場合)回転した断面分布。" & vbCrLf & _
                       "　各分布の１行目：列数(ｒ方向)、行数(ｚ方向)、ｒ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
                msg1_t11 = "n_z045.out：屈折率のｚ軸を含みｚ軸の周りに４５度(dx=dyの場合)回転した断面分布。" & vbCrLf & _
                       "　各分布の１行目：列数(ｒ方向)、行数(ｚ方向)、ｒ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
                msg1_t12 = "n_z135.out：屈折率のｚ軸を含みｚ軸の周りに１３５度(dx=dyの場合)回転した断面分布。" & vbCrLf & _
                       "　各分布の１行目：列数(ｒ方向)、行数(ｚ方向)、ｒ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
                msg1_t16 = "k_z045.out：消衰係数のｚ軸を含みｚ軸の周りに４５度(dx=dyの場合)回転した断面分布。" & vbCrLf & _
                       "　各分布の１行目：列数(ｒ方向)、行数(ｚ方向)、ｒ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
                msg1_t17 = "k_z135.out：消衰係数のｚ軸を含みｚ軸の周りに１３５度(dx=dyの場合)回転した断面分布。" & vbCrLf & _
                       "　各分布の１行目：列数(ｒ方向)、行数(ｚ方向)、ｒ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            Else
                ' Like the wsr text, this wsb text tells the user to read the exact dx/dy from the
                ' solver output, here wsb.out. Unlike the wsr text, it keeps the
                ' quarter-wavelength recommendation.
                msg1_a03 = "dxy：ｘ又はｙ方向のグリッド間隔の大きい側の目標値(μm)。正確な間隔はwsb.outのdx/dyに表示される。波長の1/4以下となることが好ましい。"
                msg1_a04 = "dz：ｚ方向グリッド間隔(μm)。tk(層厚)/dz が整数にならない層ではtk/dz を切り上げた整数でtkを等分割する間隔になる。"
                ' Each branch names only its own solver's detector file: wsf1.out, wsr1.out or
                ' wsb1.out. A new solver branch would need its own text here.
                msg1_m06 = "ko：ko=1で指定された材料は検出光量をwsb1.outに出力する。"
                ' For wsb, kl=0 places the source on the -z boundary without the cos(th) choice
                ' described for the other two solvers.
                msg1_b00 = "kl=0：光源は-z境界面に配置される。i_xy.outには各層の境界面の強度分布が下面側(-z)から上面側(+z)に重ねて出力される。"
                ' Only the wsb branch describes kp; the wsf and wsr branches mark it as not
                ' functional.
                msg1_b05 = "kp：層の厚さをグリッド間隔の代わりにkp分割で刻む。均一媒質の場合はkp=1とすることで計算誤差がない飛ばし計算に利用できる。"
                ' The six section texts msg1_t06 to msg1_t17 in this branch match those of the wsr
                ' branch character for character. An edit to one set has to be repeated in the
                ' other to keep the two solvers' help the same.
                msg1_t06 = "m_z045.out：材料番号のｚ軸を含みｚ軸の周りに４５度(dx=dyの場合)回転した断面分布。" & vbCrLf & _
                       "　各分布の１行目：列数(ｒ方向)、行数(ｚ方向)、ｒ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
                msg1_t07 = "m_z135.out：材料番号のｚ軸を含みｚ軸の周りに１３５度(dx=dyの場合)回転した断面分布。" & vbCrLf & _
                       "　各分布の１行目：列数(ｒ方向)、行数(ｚ方向)、ｒ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
                msg1_t11 = "n_z045.out：屈折率のｚ軸を含みｚ軸の周りに４５度(dx=dyの場合)回転した断面分布。" & vbCrLf & _
                       "　各分布の１行目：列数(ｒ方向)、行数(ｚ方向)、ｒ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
                msg1_t12 = "n_z135.out：屈折率のｚ軸を含みｚ軸の周りに１３５度(dx=dyの場合)回転した断面分布。" & vbCrLf & _
                       "　各分布の１行目：列数(ｒ方向)、行数(ｚ方向)、ｒ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
                msg1_t16 = "k_z045.out：消衰係数のｚ軸を含みｚ軸の周りに４５度(dx=dyの場合)回転した断面分布。" & vbCrLf & _
                       "　各分布の１行目：列数(ｒ方向)、行数(ｚ方向)、ｒ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
                msg1_t17 = "k_z135.out：消衰係数のｚ軸を含みｚ軸の周りに１３５度(dx=dyの場合)回転した断面分布。" & vbCrLf & _
                       "　各分布の１行目：列数(ｒ方向)、行数(ｚ方向)、ｒ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            End If
            ' Everything from here down to the tooltips is assigned regardless of ListBox1, so
            ' these texts are the same for all three solvers.
            msg1_t00 = "wsems.dat：構造情報データ。"
            ' nk.dat is the file whose line format msg1_m02 describes, and that Form5 edits
            ' according to the msg5_* texts.
            msg1_t01 = "nk.dat：屈折率分散データ。"
            ' sub.dat is the source of externally defined shapes, which are chosen with kd=1 for
            ' foreground structures (msg1_f_2a) and restriction shapes (msg1_l01b). Form6 edits
            ' it.
            msg1_t02 = "sub.dat：構造補助データ。"
            ' The xy texts say "each distribution" (各分布) because one file stacks one matrix per
            ' layer boundary, from -z to +z. The xz and yz texts further down speak of a single
            ' first line, since those files hold one cut.
            msg1_t03 = "m_xy.out：材料番号のｘｙ断面分布。各層の境界面の結果を-z側から+z側に重ねる。" & vbCrLf & _
                               "　各分布の１行目：列数(ｘ方向)、行数(ｙ方向)、ｘ方向幅(μm)、ｙ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            ' The xz cut is taken at y=csy and the yz cut at x=csx. Both positions come from the
            ' fields described by msg1_s03 and msg1_s04.
            msg1_t04 = "m_xz.out：材料番号のｘｚ断面(y=csy)の分布。" & vbCrLf & _
                       "　１行目：列数(ｘ方向)、行数(ｚ方向)、ｘ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg1_t05 = "m_yz.out：材料番号のｙｚ断面(x=csx)の分布。" & vbCrLf & _
                       "　１行目：列数(ｙ方向)、行数(ｚ方向)、ｙ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            ' msg1_t08 to msg1_t10 (refractive index, n_) and msg1_t13 to msg1_t15 (extinction
            ' coefficient, k_) repeat the material-number texts msg1_t03 to msg1_t05. Only the
            ' file prefix and the quantity name change, so a format change must be made in all
            ' three groups.
            msg1_t08 = "n_xy.out：屈折率のｘｙ断面分布。各層の境界面の結果を-z側から+z側に重ねる。" & vbCrLf & _
                               "　各分布の１行目：列数(ｘ方向)、行数(ｙ方向)、ｘ方向幅(μm)、ｙ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg1_t09 = "n_xz.out：屈折率のｘｚ断面(y=csy)の分布。" & vbCrLf & _
                       "　１行目：列数(ｘ方向)、行数(ｚ方向)、ｘ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg1_t10 = "n_yz.out：屈折率のｙｚ断面(x=csx)の分布。" & vbCrLf & _
                       "　１行目：列数(ｙ方向)、行数(ｚ方向)、ｙ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg1_t13 = "k_xy.out：消衰係数のｘｙ断面分布。各層の境界面の結果を-z側から+z側に重ねる。" & vbCrLf & _
                               "　各分布の１行目：列数(ｘ方向)、行数(ｙ方向)、ｘ方向幅(μm)、ｙ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg1_t14 = "k_xz.out：消衰係数のｘｚ断面(y=csy)の分布。" & vbCrLf & _
                       "　１行目：列数(ｘ方向)、行数(ｚ方向)、ｘ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg1_t15 = "k_yz.out：消衰係数のｙｚ断面(x=csx)の分布。" & vbCrLf & _
                       "　１行目：列数(ｙ方向)、行数(ｚ方向)、ｙ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"

            ' msg2_* texts belong to the wsf side and Form2, msg3_* to wsr and Form3, and msg4_*
            ' to wsb and Form4, as the tooltip blocks below use them. All three sets are filled
            ' here no matter which solver is selected.
            msg2_t00 = "wsf.dat：wsf計算データ。"
            ' wsf.out is the full per-step log. It carries Step and Distance, a stability index,
            ' input energy, outflow per boundary face from -x to +z, and inflow per face of
            ' material 01.
            msg2_t01 = "wsf.out：計算結果。Step(時間Step数)、Distance(伝搬長)、Stability(安定係数、光の定在度を示す指数)、Region_En(解析領域内の全光量)、Input_En(入射層からの流出光量＝投入光量)、Outflow_B(全境界面から解析領域外への流出光量)、B_-x(-ｘ方向境界面からの流出光量)～B_+z(+z方向境界面からの流出光量)、Absorbed_M01(指定材料01の全ての境界面からの流入光量＝吸収光量)、M01_-x(指定材料01の-ｘ方向境界面からの流入光量)～M01_+z(指定材料01の+z方向境界面からの流入光量)。"
            ' Worked number for Total: Transmitted 0.60, Reflected 0.30 and Absorbed 0.10 give
            ' Total 1.00, so per this text a Total near the input amount shows the energy balance
            ' holds.
            msg2_t02 = "wsf1.out：計算結果の抽出。Transmitted(解析領域の+z境界面からの流出光量)、Reflected(解析領域の-z境界面からの流出光量)、Absorbed(解析領域内の吸収光量)、Total(前３者の合計)、Absorbed_M01(指定材料01の全ての境界面からの流入光量＝吸収光量)、M01_-x(指定材料01の-ｘ方向境界面からの流入光量)～M01_+z(指定材料01の+z方向境界面からの流入光量)。"
            ' The update interval of the i_*_t.out files is kskp, per msg2_g02. This xy file holds
            ' the source plane plus the faces chosen with kl=2 or kl=3.
            msg2_t03 = "i_xy_t.out：一定時間毎の光強度(Poyntingベクトルの大きさ)のｘｙ断面分布。光源位置の断面とklで指定した境界面の結果を-z側から+z側に重ねて記録し、一定時間毎に更新する。" & vbCrLf & _
                           "　１行目：列数(ｘ方向)、行数(ｙ方向)、ｘ方向幅(μm)、ｙ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。各断面の分布結果をWscntで分別して描画する場合の設定例を図下に示す。"
            msg2_t04 = "i_xz_t.out：一定時間毎の光強度(Poyntingベクトルの大きさ)のｘｚ断面(y=csy)の分布。" & vbCrLf & _
                       "　１行目：列数(ｘ方向)、行数(ｚ方向)、ｘ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg2_t05 = "i_yz_t.out：一定時間毎の光強度(Poyntingベクトルの大きさ)のｙｚ断面(x=csx)の分布。" & vbCrLf & _
                       "　１行目：列数(ｙ方向)、行数(ｚ方向)、ｙ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            ' The four ity meanings in this text match msg2_g10 to msg2_g13, the wsf ity help
            ' texts. The same ity value also selects what the xz, yz and rotated intensity files
            ' below hold.
            msg2_t06 = "i_xy.out：光強度(ity=0:Poyntingベクトルの大きさ、ity=1:電磁場強度、ity=2:電場強度、ity=3:磁場強度)の時間平均のｘｙ断面分布。各層の境界面の結果を-z側から+z側に重ねる。" & vbCrLf & _
                               "　各分布の１行目：列数(ｘ方向)、行数(ｙ方向)、ｘ方向幅(μm)、ｙ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg2_t07 = "i_xz.out：光強度(ity=0:Poyntingベクトルの大きさ、ity=1:電磁場強度、ity=2:電場強度、ity=3:磁場強度)の時間平均のｘｚ断面(y=csy)の分布。" & vbCrLf & _
                       "　１行目：列数(ｘ方向)、行数(ｚ方向)、ｘ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg2_t08 = "i_yz.out：光強度(ity=0:Poyntingベクトルの大きさ、ity=1:電磁場強度、ity=2:電場強度、ity=3:磁場強度)の時間平均のｙｚ断面(x=csx)の分布。" & vbCrLf & _
                       "　１行目：列数(ｙ方向)、行数(ｚ方向)、ｙ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg2_t09 = "i_z045.out：光強度(ity=0:Poyntingベクトルの大きさ、ity=1:電磁場強度、ity=2:電場強度、ity=3:磁場強度)の時間平均のｚ軸を含みｚ軸の周りに４５度回転した断面分布。" & vbCrLf & _
                               "　各分布の１行目：列数(ｒ方向)、行数(ｚ方向)、ｒ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg2_t10 = "i_z135.out：光強度(ity=0:Poyntingベクトルの大きさ、ity=1:電磁場強度、ity=2:電場強度、ity=3:磁場強度)の時間平均のｚ軸を含みｚ軸の周りに１３５度回転した断面分布。" & vbCrLf & _
                               "　各分布の１行目：列数(ｒ方向)、行数(ｚ方向)、ｒ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            ' The a_* files carry time-averaged absorption with the same layouts as the i_*
            ' intensity files above: xy stacked per boundary, xz at csy, yz at csx, and the 45 and
            ' 135 degree cuts.
            msg2_t11 = "a_xy.out：光吸収(時間平均)のｘｙ断面分布。各層の境界面の結果を-z側から+z側に重ねる。" & vbCrLf & _
                               "　各分布の１行目：列数(ｘ方向)、行数(ｙ方向)、ｘ方向幅(μm)、ｙ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg2_t12 = "a_xz.out：光吸収(時間平均)のｘｚ断面(y=csy)の分布。" & vbCrLf & _
                       "　１行目：列数(ｘ方向)、行数(ｚ方向)、ｘ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg2_t13 = "a_yz.out：光吸収(時間平均)のｙｚ断面(x=csx)の分布。" & vbCrLf & _
                       "　１行目：列数(ｙ方向)、行数(ｚ方向)、ｙ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg2_t14 = "a_z045.out：光吸収(時間平均)のｚ軸を含みｚ軸の周りに４５度回転した断面分布。" & vbCrLf & _
                               "　各分布の１行目：列数(ｒ方向)、行数(ｚ方向)、ｒ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg2_t15 = "a_z135.out：光吸収(時間平均)のｚ軸を含みｚ軸の周りに１３５度回転した断面分布。" & vbCrLf & _
                               "　各分布の１行目：列数(ｒ方向)、行数(ｚ方向)、ｒ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            ' The three far-field texts give different orders. wsf writes -z then +z, and only for
            ' CW (kpls=0). wsr writes the outermost -z then +z surfaces. wsb (msg4_t15) writes the
            ' forward side (+z) before the return side (-z).
            msg2_t16 = "i_far.out：ファーフィールド強度分布出力( -z側、+z側の順)、CW発振(kpls=0)の場合に出力。Wscntで画像表示できる。"
            ' 360far.out needs both kff>0 and CW (kpls=0); msg2_c02 is the text for when that
            ' condition fails.
            msg2_t17 = "360far.out : 360度遠方界出力、 Far-fieldチェック(kff>0)かつCW発振(kpls=0)の場合に出力。Excelに貼り付けて画像表示できる。"
            ' mnt.out adds Amp_Source, the source amplitude, which wsf.out does not list. Per this
            ' text, it is drawn with a separate monitor viewer rather than the section viewer.
            msg2_t18 = "mnt.out：Distance(伝搬長)、Stability(安定係数、光の定在度を示す指数)、Amp_Source(光源振幅)、Region_Energy(解析領域内の全光量)、Input_Energy(入射層からの流出光量＝投入光量)、Outflow_B(全境界面から解析領域外への流出光量)、B_-x(-ｘ方向境界面からの流出光量)～B_+z(+z方向境界面からの流出光量)、Absorbed_M01(指定材料01の全ての境界面からの流入光量＝吸収光量)、Inflow_M01_-x(指定材料01の-ｘ方向境界面からの流入光量)～Inflow_M01_+z(指定材料01の+z方向境界面からの流入光量)。Wsmntで画像表示できる。"
            ' flow_t.out and flow_f.out are tied to pulse sources (kpls>0) with Spectrum checked,
            ' matching msg2_12 and msg2_c03.
            msg2_t19 = "flow_t.out : 経過時間(伝搬長)に対する６つの解析境界面とko=1(Material setting)で指定された材料の６側面での光の振幅。Pulse発振(kpls>0)でSpectrumにチェックの場合に出力。Wsmntで画像表示できる。"
            msg2_t20 = "flow_f.out : ６つの解析境界面とko=1(Material setting)で指定された材料の６側面での光振幅のフーリエ変換強度で周波数(波長)特性を示す。Pulse発振(kpls>0)でSpectrumにチェックの場合に出力。Wsmntで画像表示できる。"

            msg3_t00 = "wsr.dat：wsr計算データ。"
            ' wsr.out has no Step or Distance columns, unlike wsf.out. It starts directly with
            ' Transmitted and Reflected.
            msg3_t01 = "wsr.out：計算結果。Transmitted(解析領域の+z境界面からの流出光量)、Reflected(解析領域の-z境界面からの流出光量)、B_-x(-ｘ方向境界面からの流出光量)～B_+z(+z方向境界面からの流出光量)、Absorbed_M01(指定材料01の全ての境界面からの流入光量＝吸収光量)、Inflow_M01_-x(指定材料01の-ｘ方向境界面からの流入光量)～Inflow_M01_+z(指定材料01の+z方向境界面からの流入光量)。"
            ' wsr1.out lists no Absorbed or Total column, whereas the wsf1.out and wsb1.out texts
            ' both include them.
            msg3_t02 = "wsr1.out：計算結果の抽出。Transmitted(解析領域の+z境界面からの流出光量)、Reflected(解析領域の-z境界面からの流出光量)、Absorbed_M01(指定材料01の全ての境界面からの流入光量＝吸収光量)、Inflow_M01_-x(指定材料01の-ｘ方向境界面からの流入光量)～Inflow_M01_+z(指定材料01の+z方向境界面からの流入光量)。"
            ' wsr2.out covers diffraction orders -1 to 1 in each of x and y. That gives up to 3×3
            ' = 9 reflected and 9 transmitted efficiencies.
            msg3_t03 = "wsr2.out：計算結果の抽出。-1次～1次までの各回折次数に対する回折効率。反射側回折効率Ｒ(ｘ方向回折次数，ｙ方向回折次数)、透過側回折効率Ｔ(ｘ方向回折次数，ｙ方向回折次数)。"
            ' The wsr intensity texts leave out "time average" (時間平均), which the wsf texts carry.
            ' This matches the ity texts msg3_g06 to msg3_g09 against msg2_g10 to msg2_g13.
            msg3_t04 = "i_xy.out：光強度(ity=0:Poyntingベクトルの大きさ、ity=1:電磁場強度、ity=2:電場強度、ity=3:磁場強度)のｘｙ断面分布。各層の境界面の結果を-z側から+z側に重ねる。" & vbCrLf & _
                               "　各分布の１行目：列数(ｘ方向)、行数(ｙ方向)、ｘ方向幅(μm)、ｙ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg3_t05 = "i_xz.out：光強度(ity=0:Poyntingベクトルの大きさ、ity=1:電磁場強度、ity=2:電場強度、ity=3:磁場強度)のｘｚ断面(y=csy)の分布。" & vbCrLf & _
                               "　１行目：列数(ｘ方向)、行数(ｚ方向)、ｘ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg3_t06 = "i_yz.out：光強度(ity=0:Poyntingベクトルの大きさ、ity=1:電磁場強度、ity=2:電場強度、ity=3:磁場強度)のｙｚ断面(x=csx)の分布。" & vbCrLf & _
                               "　１行目：列数(ｙ方向)、行数(ｚ方向)、ｙ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg3_t07 = "i_z045.out：光強度(ity=0:Poyntingベクトルの大きさ、ity=1:電磁場強度、ity=2:電場強度、ity=3:磁場強度)のｚ軸を含みｚ軸の周りに４５度回転した断面分布。" & vbCrLf & _
                               "　各分布の１行目：列数(ｒ方向)、行数(ｚ方向)、ｒ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg3_t08 = "i_z135.out：光強度(ity=0:Poyntingベクトルの大きさ、ity=1:電磁場強度、ity=2:電場強度、ity=3:磁場強度)のｚ軸を含みｚ軸の周りに１３５度回転した断面分布。" & vbCrLf & _
                               "　各分布の１行目：列数(ｒ方向)、行数(ｚ方向)、ｒ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg3_t09 = "a_xy.out：光吸収のｘｙ断面分布。各層の境界面の結果を-z側から+z側に重ねる。" & vbCrLf & _
                               "　各分布の１行目：列数(ｘ方向)、行数(ｙ方向)、ｘ方向幅(μm)、ｙ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg3_t10 = "a_xz.out：光吸収のｘｚ断面(y=csy)の分布。" & vbCrLf & _
                       "　１行目：列数(ｘ方向)、行数(ｚ方向)、ｘ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg3_t11 = "a_yz.out：光吸収のｙｚ断面(x=csx)の分布。" & vbCrLf & _
                       "　１行目：列数(ｙ方向)、行数(ｚ方向)、ｙ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg3_t12 = "a_z045.out：光吸収のｚ軸を含みｚ軸の周りに４５度回転した断面分布。" & vbCrLf & _
                               "　各分布の１行目：列数(ｒ方向)、行数(ｚ方向)、ｒ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg3_t13 = "a_z135.out：光吸収のｚ軸を含みｚ軸の周りに１３５度回転した断面分布。" & vbCrLf & _
                               "　各分布の１行目：列数(ｒ方向)、行数(ｚ方向)、ｒ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg3_t14 = "i_far.out：ファーフィールド強度分布出力(-z側最表面、+z側最表面の順)。Wscntで画像表示できる。"
            ' eps.out holds the spatial harmonics of every layer, stacked from -z to +z. The
            ' number of harmonics comes from hm, described in msg3_g01.
            msg3_t15 = "eps.out : Spatial harmonics分布(全層の結果を-z側から+z側に重ねて記録)。"

            msg4_t00 = "wsb.dat：wsb計算データ。"
            ' In wsb.out, Total is the sum of four columns: Transmitted, Reflected, Absorbed and
            ' Scattered. Compens is a correction factor for energy conservation. Worked number:
            ' 0.7+0.2+0.05+0.05 gives Total 1.0.
            msg4_t01 = "wsb.out：計算結果。Step(グリッドステップ数)、Layer(Base層番号)、z(ステップ位置)、neff(伝搬光の実効屈折率)、 pk/pk0(強度比の面内最大値)、 Transmitted(前進光量)、 Reflected(後進光量)、Absorbed(吸収光量)、Scatterd(散乱光量)、Total(前4者の合計)、Compens(エネルギー保存のための補正係数)、Absorbed_M01(指定材料01の吸収光量)、Inflow_M01_-x～+z(指定材料01の各境界面からの流入光量)。"
            ' wsb1.out has a Total of three terms, while wsb.out sums four. Its material columns
            ' pair inflow on the -x and -z faces with outflow on the +x and +z faces.
            msg4_t02 = "wsb1.out：計算結果の抽出。Transmitted(解析領域の+z境界面からの流出光量)、Reflected(解析領域の-z境界面からの流出光量)、Absorbed(解析領域内の吸収光量)、 Total(前３者の合計)、Inflow_M01_-x(指定材料01の-ｘ方向境界面からの流入光量)、Outlow_M01_+x(指定材料01の+x方向境界面からの流出光量)、Inflow_M01_-z(指定材料01の-z方向境界面からの流入光量)、Outlow_M01_+z(指定材料01の+z方向境界面からの流出光量)。"
            ' For wsb the xy intensity at each boundary adds the forward and return passes before
            ' stacking. The separate i_xy_f.out and i_xy_b.out files below keep the two directions
            ' apart.
            msg4_t03 = "i_xy.out：光強度(電場強度)のｘｙ断面分布。各層の境界面で往復の分布を合算し-z側から+z側に重ねる。" & vbCrLf & _
                               "　各分布の１行目：列数(ｘ方向)、行数(ｙ方向)、ｘ方向幅(μm)、ｙ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            ' Per these texts, i_xy_f.out needs ncy>=3 and i_xy_b.out needs ncy>=4. ncy itself is
            ' described in msg4_g01.
            msg4_t04 = "i_xy_f.out：往路合計光強度(電場強度)のｘｙ断面分布(ncy>=3)。各層の境界面の結果を-z側から+z側に重ねる。" & vbCrLf & _
                               "　各分布の１行目：列数(ｘ方向)、行数(ｙ方向)、ｘ方向幅(μm)、ｙ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg4_t05 = "i_xy_b.out：復路合計光強度(電場強度)のｘｙ断面分布(ncy>=4)。各層の境界面の結果を-z側から+z側に重ねる。" & vbCrLf & _
                               "　各分布の１行目：列数(ｘ方向)、行数(ｙ方向)、ｘ方向幅(μm)、ｙ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            ' Worked case from the ncy text: ncy=3 runs forward, return and a second forward pass.
            ' The xz file then stacks those three distributions with the combined result as the
            ' last one.
            msg4_t06 = "i_xz.out：光強度(電場強度)のｘｚ断面(y=csy)の分布。往路、復路、2回目往路、・・、総合の結果を重ねる。" & vbCrLf & _
                               "　各分布の１行目：列数(ｘ方向)、行数(ｚ方向)、ｘ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg4_t07 = "i_yz.out：光強度(電場強度)のｙｚ断面分布。往路、復路、2回目往路、・・、総合の結果を重ねる。" & vbCrLf & _
                               "　各分布の１行目：列数(ｙ方向)、行数(ｚ方向)、ｙ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg4_t08 = "i_z045.out：光強度(電場強度)のｚ軸を含みｚ軸の周りに４５度(dx=dyの場合)回転した断面分布。往路、復路、2回目往路、・・、総合の結果を重ねる。" & vbCrLf & _
                               "　各分布の１行目：列数(ｒ方向)、行数(ｚ方向)、ｒ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg4_t09 = "i_z135.out：光強度(電場強度)のｚ軸を含みｚ軸の周りに１３５度(dx=dyの場合)回転した断面分布。往路、復路、2回目往路、・・、総合の結果を重ねる。" & vbCrLf & _
                               "　各分布の１行目：列数(ｒ方向)、行数(ｚ方向)、ｒ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg4_t10 = "a_xy.out：光吸収のｘｙ断面分布。各層の境界面で往復の分布を合算し-z側から+z側に重ねる。" & vbCrLf & _
                               "　各分布の１行目：列数(ｘ方向)、行数(ｙ方向)、ｘ方向幅(μm)、ｙ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg4_t11 = "a_xz.out：光吸収のｘｚ断面(y=csy)の分布。往路、復路、2回目往路、・・、総合の結果を重ねる。" & vbCrLf & _
                               "　各分布の１行目：列数(ｘ方向)、行数(ｚ方向)、ｘ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg4_t12 = "a_yz.out：光吸収のｙｚ断面分布。往路、復路、2回目往路、・・、総合の結果を重ねる。" & vbCrLf & _
                               "　各分布の１行目：列数(ｙ方向)、行数(ｚ方向)、ｙ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg4_t13 = "a_z045.out：光吸収のｚ軸を含みｚ軸の周りに４５度(dx=dyの場合)回転した断面分布。往路、復路、2回目往路、・・、総合の結果を重ねる。" & vbCrLf & _
                               "　各分布の１行目：列数(ｒ方向)、行数(ｚ方向)、ｘ方向幅(μm)、ｙ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            ' Only this a_z135 text carries the note that it is written for wsb. The other msg4_*
            ' texts omit it although they are all wsb texts.
            msg4_t14 = "a_z135.out：光吸収のｚ軸を含みｚ軸の周りに１３５度(dx=dyの場合)回転した断面分布(wsbの場合に出力)。往路、復路、2回目往路、・・、総合の結果を重ねる。" & vbCrLf & _
                               "　各分布の１行目：列数(ｒ方向)、行数(ｚ方向)、ｒ方向幅(μm)、ｚ方向幅(μm)、１０の累乗数Ａ、正数化指数Ｂ。２行目以下：正の整数表記Ｃの行列分布。ただし真の数値＝(Ｃ＋Ｂ)∙10＾Ａ。Wscntで画像表示できる。"
            msg4_t15 = "i_far.out：ファーフィールド強度分布出力(往路側(+z)、復路側(-z)の順)。Wscntで画像表示できる。"

            ' Worked case: wdx=0 makes the problem two-dimensional in y and z, and msg2_c04 then
            ' rules out kdr=1. Every position (stx, sx0 and the rest) is measured from the center
            ' of the bottom face.
            msg1_a01 = "wdx：ｘ方向解析幅(μm)。wdx=0で２次元問題に。底面の中心が座標の原点となり、光源と構造の位置の基準になる。"
            ' wdy=0 is the mirror case. It rules out kdr=2, per msg2_c05.
            msg1_a02 = "wdy：ｙ方向解析幅(μm)。wdy=0で２次元問題に。底面の中心が座標の原点となり、光源と構造の位置の基準になる。"
            ' stx and sty move the whole structure but, per this text, not the source. So changing
            ' them shifts the structure relative to a source left in place.
            msg1_s01 = "stx：全体構造ｘ方向中心位置(μm)。光源位置には不適用。"
            msg1_s02 = "sty：全体構造ｙ方向中心位置(μm)。光源位置には不適用。"
            ' csx and csy choose the plotted cuts. Per msg1_41 and msg1_42, a value outside the
            ' region is reset to 0.0.
            msg1_s03 = "csx：グラフ断面のｘ方向位置(μm)。"
            msg1_s04 = "csy：グラフ断面のｙ方向位置(μm)。"
            ' A leading '-' label marks a dispersive material. Per this text, only Wsf computes it
            ' as dispersive.
            msg1_m01 = "Internal : SiO2，Ag，Al，Au，Be，Cr，Cu，Ni，Pd，Pt，Ti，Wは内部に波長分散データが存在し材料名で呼び出せる。先頭のラベル'-'は分散材料を示し、Wsf(FDTD)の場合は分散材料として計算する。"
            ' The 8-character limit on material names here is the same limit that Form5 enforces
            ' with msg5_c04 and asks for in msg5_02.
            msg1_m02 = "External : 外部ファイル nk.datに材料名(８字以下の連続文字)、波長、屈折率、消衰係数の列を記載すれば、材料名から補間処理された波長分散特性が呼び出せる。"
            msg1_m03 = "an：屈折率を定義できる。"
            msg1_m04 = "ak：消衰係数を定義できる。"
            ' ab is usable only when the check box to its left is ticked, per this text. an and ak
            ' have no such condition.
            msg1_m05 = "ab：左のボックスにチェックが入っている場合、アッベ数を定義できる。"
            ' Material number 0 is vacuum (n=1.0), and other numbers are rows of 'Material
            ' setting'. msg1_f_1 repeats the same rule.
            msg1_b02 = "km：ベース層の構成材料番号。番号は'Material setting'の行番号で定義され、'0'は真空(n=1.0)に対応する。"
            msg1_b06 = "tk：ベース層の厚さ(μm)。"
            ' kf links a base layer to a foreground structure, and kr (msg1_f00) links that
            ' foreground to a restriction shape. This gives the chain base layer → foreground →
            ' restriction.
            msg1_b08 = "kf：ベース層が参照する前景構造の番号。"
            msg1_f_1 = "km：前景構造の構成材料番号。番号は'Material setting'の行番号で定義され、'0'は真空(n=1.0)に対応する。"
            msg1_f_2 = "kd=0：内部定義の前景構造。"
            msg1_f_2a = "kd=1：sub.datによる外部定義の前景構造。"
            ' The same "kt Reverse" idea appears for restriction shapes in msg1_l00.
            msg1_ff00 = "kt Reverse：前景構造の領域を反転するか否か。"
            msg1_f_3 = "kt=0：領域なし。"
            ' Worked number: px=1.0 μm with wx=0.5 μm makes each rectangle cover half the pitch
            ' along x. px=0 gives a single isolated shape (msg1_f02).
            msg1_ff01 = "kt=1：ピッチ(px∙py)の方形格子位置を中心とする幅(wx∙wy)の長方形。"
            ' The xp ellipse-exponent sentence is repeated word for word in msg1_f08, msg1_ll02
            ' and msg1_l08.
            msg1_ff02 = "kt=2：ピッチ(px∙py)の方形格子位置を中心とする幅(wx∙wy)の楕円内。xpは楕円指数、xp=0.0で円(楕円)、xp>0.0で方形、-2.0<xp<-1.0で星形、xp=-1.0で菱形。"
            msg1_ff03 = "kt=3：ピッチ(px∙py)の方形格子位置を中心とする幅(wx∙wy)の６角形(上下頂角)。"
            msg1_ff04 = "kt=4：ピッチ(px∙py)の方形格子位置を中心とする幅(wx∙wy)の６角形(左右頂角)。"
            msg1_ff05 = "kt=5：ピッチ(px∙py)の方形格子位置を中心とする幅(wx∙wy)の菱形。"
            ' kt=6 to kt=9 differ only in which quadrant holds the hypotenuse of the right
            ' triangle, first through fourth.
            msg1_ff06 = "kt=6：ピッチ(px∙py)の方形格子位置を中心とする幅(wx∙wy)の直角３角形(斜辺第１象限)。"
            msg1_ff07 = "kt=7：ピッチ(px∙py)の方形格子位置を中心とする幅(wx∙wy)の直角３角形(斜辺第２象限)。"
            msg1_ff08 = "kt=8：ピッチ(px∙py)の方形格子位置を中心とする幅(wx∙wy)の直角３角形(斜辺第３象限)。"
            msg1_ff09 = "kt=9：ピッチ(px∙py)の方形格子位置を中心とする幅(wx∙wy)の直角３角形(斜辺第４象限)。"
            ' For kt=10, wx is reused as the line pitch and wy as an angle, not as widths. For
            ' kt=11 and above, wx·wy is a ring pitch. The meaning of each field therefore depends
            ' on kt.
            msg1_ff10 = "kt=10：ピッチ(px∙py)の方形格子の各方形内にピッチ(wx)、角度(wy)、duty比xp、起点xqの直線格子。"
            msg1_ff11 = "kt=11：ピッチ(px∙py)の方形格子の各方形内にピッチ(wx∙wy)、duty比xp、オフセットxqの同心楕円格子。"
            msg1_ff12 = "kt=12：ピッチ(px∙py)の方形格子の各方形内にピッチ(wx∙wy)、duty比xp、オフセットxqの同心１２角形。"
            ' A regular 12-gon maps onto itself every 30 degrees, so the 15 degree turn of kt=13
            ' is the half-step orientation. kt=15 (10 degrees for an 18-gon, period 20) and kt=17
            ' (30 degrees for a hexagon, period 60) follow the same pattern.
            msg1_ff13 = "kt=13：kt=12の１５度回転図形。"
            msg1_ff14 = "kt=14：ピッチ(px∙py)の方形格子の各方形内にピッチ(wx∙wy)、duty比xp、オフセットxqの同心１８角形。"
            msg1_ff15 = "kt=15：kt=14の１０度回転図形。"
            msg1_ff16 = "kt=16：ピッチ(px∙py)の方形格子の各方形内にピッチ(wx∙wy)、duty比xp、オフセットxqの同心６角形。"
            msg1_ff17 = "kt=17：kt=16の３０度回転図形。"
            msg1_f00 = "kr：前景構造が参照する制限形状の番号。"
            msg1_f01 = "ps：前景構造の領域中心回りの回転角(度)"
            ' px=0 or py=0 means an isolated pattern, not a zero-pitch lattice. The restriction
            ' texts msg1_l02 and msg1_l03 follow the same rule.
            msg1_f02 = "px：前景構造のｘ方向ピッチ(μm)、px=0の時は孤立パターン。"
            msg1_f03 = "py：前景構造のｙ方向ピッチ(μm)、py=0の時は孤立パターン。"
            msg1_f04 = "wx：前景構造のｘ方向の幅(μm)。"
            msg1_f05 = "wy：前景構造のｙ方向の幅(μm)。"
            msg1_f06 = "sx：前景構造のｘ座標シフト(μm)。"
            msg1_f07 = "sy：前景構造のｙ座標シフト(μm)。"
            ' xp has two meanings depending on kt: an ellipse exponent for kt=2, and a duty ratio
            ' for kt>=10 (msg1_f08a).
            msg1_f08 = "xp：楕円指数(kt=2)。xp=0.0で円(楕円)、xp>0.0で方形、-2.0<xp<-1.0で星形、xp=-1.0で菱形。"
            msg1_f08a = "xp：格子のduty 比(kt>=10)。"
            msg1_f09 = "xq：格子の起点オフセット。"
            msg1_l01a = "kd=0：内部定義の制限形状。"
            msg1_l01b = "kd=1：sub.datによる外部定義の制限形状。"
            msg1_l00 = "kt Reverse：制限形状を反転するか否か。"
            ' Restriction shapes offer kt=0 to kt=9 only. The concentric lattice types kt=10 to
            ' kt=17 exist only for foreground structures.
            msg1_ll00 = "kt=0：制限領域なし。"
            msg1_ll01 = "kt=1：ピッチ(px∙py)の方形格子位置を中心とする幅(wx∙wy)の長方形による制限。"
            msg1_ll02 = "kt=2：ピッチ(px∙py)の方形格子位置を中心とする幅(wx∙wy)の楕円内による制限。xpは楕円指数、xp=0.0で円(楕円)、xp>0.0で方形、-2.0<xp<-1.0で星形、xp=-1.0で菱形。"
            msg1_ll03 = "kt=3：ピッチ(px∙py)の方形格子位置を中心とする幅(wx∙wy)の６角形(上下頂角)による制限。"
            msg1_ll04 = "kt=4：ピッチ(px∙py)の方形格子位置を中心とする幅(wx∙wy)の６角形(左右頂角)による制限。"
            msg1_ll05 = "kt=5：ピッチ(px∙py)の方形格子位置を中心とする幅(wx∙wy)の菱形による制限。"
            msg1_ll06 = "kt=6：ピッチ(px∙py)の方形格子位置を中心とする幅(wx∙wy)の直角３角形(斜辺第１象限)による制限。"
            msg1_ll07 = "kt=7：ピッチ(px∙py)の方形格子位置を中心とする幅(wx∙wy)の直角３角形(斜辺第２象限)による制限。"
            msg1_ll08 = "kt=8：ピッチ(px∙py)の方形格子位置を中心とする幅(wx∙wy)の直角３角形(斜辺第３象限)による制限。"
            msg1_ll09 = "kt=9：ピッチ(px∙py)の方形格子位置を中心とする幅(wx∙wy)の直角３角形(斜辺第４象限)による制限。"
            msg1_l01 = "ps：制限形状の領域中心回りの回転角(度)。"
            msg1_l02 = "px：制限形状のｘ方向ピッチ(μm)、px=0の時は孤立パターン。"
            msg1_l03 = "py：制限形状のｙ方向ピッチ(μm)、py=0の時は孤立パターン。"
            msg1_l04 = "wx：制限形状のｘ方向の幅(μm)。"
            msg1_l05 = "wy：制限形状のｙ方向の幅(μm)。"
            msg1_l06 = "sx：制限形状のｘ座標シフト(μm)。"
            msg1_l07 = "sy：制限形状のｙ座標シフト(μm)。"
            msg1_l08 = "xp：楕円指数(kt=2)。xp=0.0で円(楕円)、xp>0.0で方形、-2.0<xp<-1.0で星形、xp=-1.0で菱形。"

            ' kstp=1 (msg2_g01) adds an early stop, but dnt still caps the run either way.
            msg2_g00 = "kstp=0：決められた伝搬距離dntまで計算を継続。"
            ' Worked number for the pulse stop rule: nd2=-4 makes the lower bound 10^-4 = 0.0001.
            msg2_g01 = "kstp=1：CW発振(kpls=0)の場合、安定係数値がゼロを跨ぐ回数nd1を超えた時点で計算を終了。Pulse発振(kpls≠0)の場合、安定係数値の下限値(10^nd2)を下回った時点で計算を終了。ただしdntでの定義が早い場合はこれが優先される。"
            ' The text gives kskp>=5 as the lower limit for the image output period.
            msg2_g02 = "kskp：光強度分布(i_*_t.out)の画像出力周期。大きいほど計算負荷は小さいが出力動画のコマ送りは荒くなる。kskp>=5。"
            ' msg2_g03 to msg2_g08 cover the wsf boundary settings: PML depth, PML or periodic
            ' boundaries per axis, and whether plots include the PML.
            msg2_g03 = "lp：吸収壁(PML)の層数。小さいほど計算負荷は小さいが境界面反射は大きくなる。"
            msg2_g04 = "clp=0：ｘ方向両境界面の境界条件がPML(Perfectly Matched Condition)。"
            msg2_g04a = "clp=1：ｘ方向両境界面の境界条件がPBC(Periodic Boundary Condition)。"
            msg2_g05 = "clp=0：ｙ方向両境界面の境界条件がPML(Perfectly Matched Condition)。"
            msg2_g05a = "clp=1：ｙ方向両境界面の境界条件がPBC(Periodic Boundary Condition)。"
            ' The recommended 0.9 for dispersive materials is enforced by msg2_c01, and crn=0 is
            ' replaced by 0.90 per msg2_c09.
            msg2_g06 = "crn：クーラン指数(クーラン基準に対する時間比率)。通常は0.99 程度、分散材料では発散を抑えるため小さめ(0.9程度)に設定。"
            msg2_g07 = "kfl=0：PMLを含まない表示。"
            msg2_g08 = "kfl=1：PMLを含む表示。"
            ' kot sets the digit width: kot=2 allows up to 5+2 = 7 digits per element. msg3_g05
            ' and msg4_g04 repeat the same rule.
            msg2_g09 = "kot：強度、吸収、屈折率分布等の出力を最大5+kot 桁の要素で表現。"
            msg2_g10 = "ity=0：時間平均強度分布がPoyngting vectorの大きさで定義される。"
            msg2_g11 = "ity=1：時間平均強度分布が電磁場強度で定義される。"
            msg2_g12 = "ity=2：時間平均強度分布が電場強度で定義される。"
            msg2_g13 = "ity=3：時間平均強度分布が磁場強度で定義される。"
            ' kpls=0 is the only source type that allows the far-field output (msg2_c02). Any
            ' nonzero kpls is the only case that allows spectrum analysis (msg2_c03).
            msg2_e00 = "kpls=0：CW光源。包絡線は<twでcos 曲線に沿って増加、=twでpeak、>twで一定になる。定在化(空間内の振動安定化)を待って光量分析するのに最適。"
            ' Worked number: tw=4.0 μm gives a peak at 4.0 μm of propagation and a full width of
            ' 2.0 μm at 1/e of the amplitude.
            msg2_e01 = "kpls=1：Gauss pulse光源。=twでpeak、tw/2の1/e値全幅(振幅分布)。"
            ' Worked number: tw=2.0 μm gives a peak at 2.0 μm and a full width at half maximum of
            ' 2.0 μm.
            msg2_e02 = "kpls=2：sin^2 pulse光源。=twでpeak、twの半値全幅(振幅分布)。"
            msg2_e03 = "kpls=3：sin^3 pulse光源。=tw を中心とするtwのピーク間隔。"
            ' Worked number: tw√3/√8 is about 0.612·tw, so tw=2.0 μm gives a full width near 1.22
            ' μm.
            msg2_e04 = "kpls=4：3回微分Gauss pulse光源。=tw を中心とするtw√3/√8の全幅(振幅分布)。"
            msg2_e05 = "kpls=5：sin 変調波形で包絡線がGauss形状の光源。Gauss形状は=twでpeak、tw/2の1/e値全幅。"
            ' tw is a propagation length in μm, the same unit as dnt, not a time.
            msg2_e06 = "tw：ピーク位置またはパルス幅(μm、伝搬距離で換算)。"
            ' kdip picks one-way or two-way emission and which field is excited. kdr (msg2_e08a to
            ' e08c) picks the plane of the source.
            msg2_e07a = "kdip=0：面光源の放射が一方向(ＥＨ励振)。"
            msg2_e07b = "kdip=1：面光源の放射が双方向(Ｅ励振)。 "
            msg2_e07c = "kdip=2：面光源の放射が双方向(Ｈ励振)。"
            msg2_e08a = "kdr=0：光源の励振面がｚ軸直交面(ｘｙ面)。"
            msg2_e08b = "kdr=1：光源の励振面がｘ軸直交面(ｙｚ面)。"
            msg2_e08c = "kdr=2：光源の励振面がｙ軸直交面(ｘｚ面)。"
            ' dnt is a vacuum propagation length, equal to step count times time step, not a step
            ' count.
            msg2_e09 = "dnt：伝播長(真空中μm)、ステップ数×時間刻み。"
            ' Worked number: nd1=10 stops a CW run once the stability index has crossed zero more
            ' than 10 times, unless dnt is reached first.
            msg2_e09a = "nd1：CW発振(kpls=0)の場合、光の伝搬に伴いゼロ近傍で振動する安定係数値がゼロを跨ぐ回数。"
            msg2_e09b = "nd2：Pulse発振(kpls≠0)の場合、10^nd2が光の伝搬に伴いゼロに漸近する安定係数の下限値。"
            msg2_i01 = "Lam：光源の波長(μm)。"
            ' This text has no parameter-name prefix, unlike the other msg2_i* texts. Its
            ' mid-plane rule is the wsf one, also given in msg1_b00a.
            msg2_i02 = "光源の配置層番号。kl=1で指定された層の中間面に光源が配置される。この番号が0の場合、光源位置はcos(th)>=0で-z境界面(z=0)、cos(th)<0で+z境界面(z=Σtk)になる。i_xy.outには光源位置及び各層の境界面の強度分布(時間平均)が下面側(-z)から上面側(+z)に重ねて出力される。i_xy_t.outには光源位置の強度分布が時間毎に重ねて出力される。"
            ' The a, b and c variants of th, fi and gm follow kdr. Variant a is for kdr=0 (xy
            ' excitation plane, th measured from the z axis). Variant b is for kdr=1 (yz plane, th
            ' from the x axis), and variant c is for kdr=2 (xz plane, th from the y axis).
            msg2_i02a = "th：入射平面波の方位角、ｚ軸となす角(deg)。"
            msg2_i02b = "th：入射平面波の方位角、ｘ軸となす角(deg)。"
            msg2_i02c = "th：入射平面波の方位角、ｙ軸となす角(deg)。"
            msg2_i03a = "fi：入射平面波の偏角、ｘｙ面内でｘ軸となす角(deg)。"
            msg2_i03b = "fi：入射平面波の偏角、ｙｚ面内でｙ軸となす角(deg)。"
            msg2_i03c = "fi：入射平面波の偏角、ｘｚ面内でｘ軸となす角(deg)。"
            msg2_i04a = "gm：入射平面波の偏光方向で、ｘｙ面内で電界ベクトルがｘ軸となす角(deg)。"
            msg2_i04b = "gm：入射平面波の偏光方向で、ｙｚ面内で電界ベクトルがｙ軸となす角(deg)。"
            msg2_i04c = "gm：入射平面波の偏光方向で、ｘｚ面内で電界ベクトルがｘ軸となす角(deg)。"
            ' With kdr=1, wx0 and kpx apply along z instead of x. With kdr=2 the same happens to
            ' wy0 and kpy.
            msg2_i05 = "wx0：光源のｘ方向拡がり(μｍ)。wx0=0で線光源。kdr=1の場合はｚ方向拡がり。"
            msg2_i06 = "wy0：光源のｙ方向拡がり(μｍ)。wy0=0で線光源。kdr=2の場合はｚ方向拡がり。"
            ' xrm=1 means uniform intensity and xrm=0 a cos profile; values between 0 and 1 set
            ' the rim ratio of the cos profile. msg2_c07 limits xrm>0 to kpx=0.
            msg2_i07 = "xrm=1 : 一様強度。xrm=0 : cos強度分布(wx0は強度半値全幅の倍)。xrm=0～1 : cos分布のリム強度比。"
            msg2_i08 = "yrm=1 : 一様強度。yrm=0 : cos強度分布(wy0は強度半値全幅の倍)。yrm=0～1 : cos分布のリム強度比。"
            msg2_i09 = "sx0：光源中心のｘ座標(μm)。"
            msg2_i10 = "sy0：光源中心のｙ座標(μm)。"
            ' kpx and kpy choose a 0th, 1st or 2nd order mode shape, and both follow the same axis
            ' swap as wx0 and wy0 for kdr=1 or 2.
            msg2_i11 = "kpx：光源のｘ方向広がり曲線の種類。kpx=0 : ０次モード形状、kpx=1 : １次モード形状、kpx=2 : ２次モード形状。kdr=1の場合はｚ方向。"
            msg2_i12 = "kpy：光源のｙ方向広がり曲線の種類。kpy=0 : ０次モード形状、kpy=1 : １次モード形状、kpy=2 : ２次モード形状。kdr=2の場合はｚ方向。"
            ' lx, ly and lz are counted in grid cells, not μm. Per msg2_c06, scattered-field runs
            ' are allowed only with kdr=0.
            msg2_sc01 = "lx：x軸方向散乱界領域の幅(グリッド数)。"
            msg2_sc02 = "ly：y軸方向散乱界領域の幅(グリッド数)。"
            msg2_sc03 = "lz：z軸方向散乱界領域の幅(グリッド数)。"
            ' Worked number: nff=360 splits a full turn into 360 directions, one degree apart,
            ' starting at thf.
            msg2_f01 = "nff : 360度遠方界の方位角数(一回転分割数)。結果は360far.outに出力。"
            msg2_f02 = "thf：遠方界の方位角初期値(度)。"
            msg2_f03 = "fif：遠方界の偏角(度)。"
            ' The six orientations here are the same six faces that flow_t.out and flow_f.out
            ' report, for both the analysis boundary and each ko=1 material.
            msg2_sp01 = "nrm : 周波数スペクトルの分割解像数。パルス発振(kpls≠0)の場合に実施される。解析境界面とko=1(Material setting)で指定された材料の側面での時間軸分析と周波数軸分析をflow_t.out、flow_f.outに出力。スペクトル分析を行う解析境界面と材料側面は方位が+z, -z, +x, -x, +y, -yの６つである。"
            ' rm1 and rm2 are wavelengths in μm, so rm1 is expected to be below rm2, with nrm
            ' points between them.
            msg2_sp02 = "rm1：スペクトル分析範囲の最小値(μm)。"
            msg2_sp03 = "rm2：スペクトル分析範囲の最大値(μm)。"

            ' The sign of hm selects parity. A positive hm gives an odd harmonics count, and a
            ' negative hm gives that odd count minus 1.
            msg3_g01 = "hm：ハーモニックス数比(これによりハーモニックス数が定義される)。通常4.0～7.0に設定。絶対値が大きいほど正確だが計算負荷大。hm>0 : ハーモニックス数は奇数値になる。hm<0 : ハーモニックス数は偶数値(前記奇数値-1)になる。金属材料を含む場合、ハーモニックス数が奇数の方が偶数に比べ正確になる。"
            ' trc applies only to three-dimensional runs. trc=0 means no truncation, and smaller
            ' values are slower but more accurate.
            msg3_g02 = "trc：切り捨て係数≧0、３次元問題でのみ機能する。通常1.0～3.0に設定。０では切り捨てなしとして処理。小さいほど正確だが計算負荷大。"
            ' For wsr, wb=0 means a periodic boundary. In the wsb text msg4_g02 the same wb=0
            ' means no absorbing wall, so the value reads differently per solver.
            msg3_g03 = "wb：吸収壁の幅(μm)、wb=0は周期境界条件。大きいほど理想的な無反射吸収になるが、計算量増大。"
            msg3_g04 = "kfl=0：吸収壁を表示しない。"
            msg3_g04a = "kfl=1：吸収壁を表示。"
            msg3_g05 = "kot：強度、吸収、屈折率分布等の出力を最大5+kot 桁の要素で表現。"
            msg3_g06 = "ity=0：強度分布がPoyngting vectorの大きさで定義される。"
            msg3_g07 = "ity=1：強度分布が電磁場強度で定義される。"
            msg3_g08 = "ity=2：強度分布が電場強度で定義される。"
            msg3_g09 = "ity=3：強度分布が磁場強度で定義される。"
            ' The wsr source sits on the lower face z=zs of the kl=1 layer, which matches
            ' msg1_b01a only for cos(th)>0.
            msg3_i00 = "光源の配置層番号。kl=1で指定された層の下面(z=zs)に光源が配置される。この番号が0の場合、光源位置はcos(th)>=0で-z境界面(z=0)、cos(th)<0で+z境界面(z=Σtk)になる。i_xy.outには各層の境界面の強度分布が下面側(-z)から上面側(+z)に重ねて出力される。"
            msg3_i01 = "Lam：波長(μm)。"
            msg3_i02 = "th：入射光線の方位角、ｚ軸となす角(deg)。"
            msg3_i03 = "fi：入射光線の偏角、ｘｙ面内でｘ軸となす角(deg)。"
            msg3_i04 = "gm：光源の偏光方向、電界ベクトルがｘ軸となす角(deg)。"
            ' In the wsr texts wx0 and wy0 are twice the intensity FWHM, and 0 gives the narrowest
            ' width. Form3's CheckBox1 and CheckBox2 (msg3_10, msg3_11) make each axis uniform
            ' instead.
            msg3_i05 = "wx0：光源のｘ方向広がり。ｘ方向の強度半値全幅の倍。wx0=0：ｘ幅極小。"
            msg3_i06 = "wy0：光源のｙ方向広がり。ｙ方向の強度半値全幅の倍。wy0=0：ｙ幅極小。"
            msg3_i07 = "sx0：光源中心のｘ座標(μm)。"
            msg3_i08 = "sy0：光源中心のｙ座標(μm)。"

            ' ity changes what the ncy outputs hold. With ity=0, forward and return passes are
            ' written separately; with ity>0 they are accumulated. In both cases the combined
            ' result is appended last.
            msg4_g01 = "ncy：伝搬の反復数。ncy=1 : 往路。ncy=2 : 往路＋復路。ncy>2 : 往路＋復路+２回目往路 ‥。ity=0の場合、往路、復路に対して個別に光強度分布が出力され、最後に全光路の光の重なり(強度和)が追加される。ity>0の場合、往路、復路とも累積の光強度分布が出力され、最後に全光路の光の重なり(電磁場、電場、磁場等の複素振幅和の２乗）が追加される。"
            msg4_g02 = "wb：吸収壁の幅(μm)。wb=0は吸収壁なし。大きいほど理想的な無反射吸収になるが、計算量増大。"
            msg4_g03 = "kfl=0：吸収壁を含まない表示。"
            msg4_g03a = "kfl=1：吸収壁を表示。"
            msg4_g04 = "kot：強度、吸収、屈折率分布等の出力を最大5+kot 桁の要素で表現。"
            ' ms=2 keeps 1/2^2, a quarter, of the plot points along each of x and y.
            msg4_g05 = "ms：グラフ分布出力の圧縮指数。ｘ軸、ｙ軸上で描画ポイント数を1/2^msに圧縮。"
            ' Worked number: two passes of equal amplitude a in phase give 2|a|² with ity=0 (sum
            ' of intensities) but 4|a|² with ity>0 (square of the summed amplitudes). In opposite
            ' phase the second gives 0.
            msg4_g06 = "ity=0：往復計算で強度分布が往路と復路の光の強度和で定義される。"
            msg4_g07 = "ity=1：往復計算で強度分布が往路と復路の電磁場複素振幅和の２乗で定義される。"
            msg4_g08 = "ity=2：往復計算で強度分布が往路と復路の電場複素振幅和の２乗で定義される。"
            msg4_g09 = "ity=3：往復計算で強度分布が往路と復路の磁場複素振幅和の２乗で定義される。"
            msg4_i01 = "Lam：波長(μm)。"
            msg4_i02 = "th：入射光線の方位角、ｚ軸となす角(deg)。"
            msg4_i03 = "fi：入射光線の偏角、ｘｙ面内でｘ軸となす角(deg)"
            ' kps=0 to 4 select random, x, y, 45 degree or 135 degree polarization for wsb, in
            ' place of the gm angle used by wsf and wsr.
            msg4_i04 = "kps=0：ランダム偏光。"
            msg4_i04a = "kps=1：ｘ軸方向の偏光。"
            msg4_i04b = "kps=2：ｙ軸方向の偏光。"
            msg4_i04c = "kps=3：45度方向の偏光。"
            msg4_i04d = "kps=4：135度方向の偏光。"
            msg4_i05 = "wx0：光源のｘ方向広がり幅(μm)。"
            msg4_i06 = "wy0：光源のｙ方向広がり幅(μm)。"
            ' xrm and yrm run from 0, a cos profile, to 1, uniform. Values between them set the
            ' rim intensity ratio of the cos profile per axis.
            msg4_i07 = "xrm=0 : cos 強度分布(wx0は強度半値全幅の倍)。xrm=1 : 一様分布。xrm=0～1 : cos分布のx方向リム強度比。"
            msg4_i08 = "yrm=0 : cos 強度分布(wy0は強度半値全幅の倍)。yrm=1 : 一様分布。yrm=0～1 : cos分布のy方向リム強度比。"
            msg4_i09 = "sx0：光源中心のｘ座標(μm)。"
            msg4_i10 = "sy0：光源中心のｙ座標(μm)。"
            ' Per this text a positive dfc moves the focus toward +z, and kap (msg4_i12,
            ' msg4_i12a) picks a square or elliptical aperture.
            msg4_i11 = "dfc：光源のﾃﾞｨﾌｫｰｶｽ収差(μm)。dfc>0で+z側に上記定義の焦点がずれる。"
            msg4_i12 = "kap=0：光源の開口形状が方形。"
            msg4_i12a = "kap=1：光源の開口形状が楕円形。"

            ' The AFM spacings here are the values that Form6's TextBox_sb2 and TextBox_sb3 take,
            ' per msg6_05 and msg6_06.
            msg6_s01 = "dx,dy：x、y方向のＡＦＭ測定間隔。"
            msg6_s02 = "dz：ｚ方向のAFM分解間隔。"

            'wsems
            msg1_c01 = "以下の設定で材料番号の対応が狂う可能性がありますが実行しますか ?"
            msg1_c02 = "チェックコード'M'があります。データを確認してください。"
            msg1_c03 = "チェックコード'F'があります。データを確認してください。"
            msg1_c04 = "チェックコード'R'があります。データを確認してください。"
            msg1_c05 = "sub.datの番号を指定してください。"
            msg1_c06 = "nk.datの番号を指定してください。"
            msg1_c07 = "ファイルが見つかりません。"
            msg1_c08 = "データフォーマットが間違っています。"
            msg1_c09 = "材料が見つかりません。nk.datのボタンをクリックして開き、内容を確認してください。"
            msg1_c10 = "Sub.datの内容がリストにありません。sub.datのボタンをクリックして開き、内容を確認してください。"
            msg1_c11 = "Structure settingが未確定です。"
            msg1_c12 = "Material settingでデータフォーマットが間違っています。"
            msg1_c13 = "Base layer settingでデータフォーマットが間違っています。"
            msg1_c14 = "Foreground settingでデータフォーマットが間違っています。"
            msg1_c15 = "Restriction settingでデータフォーマットが間違っています。"
            msg1_c16 = "データフォーマットが間違っています。Transferボタンをクリックし他のファイルを呼び出して試してください。"
            msg1_c17 = "ファイル容量が655710878 文字を超えました。2000行の読み込みに制限します。"

            msg2_c01 = "分散材料を含むので'crn'は0.90 以下が好ましい。crn=0.90に変更。"
            msg2_c02 = "遠方界の計算をキャンセルします。この計算はCW発振(kpls=0)の場合に限られます。"
            msg2_c03 = "周波数スペクトル分析の計算をキャンセルします。この計算はPulse発振(kpls≠0)の場合に限られます。"
            ' msg2_c04 says kdr will be changed for the user, whereas msg2_c05 and msg2_c06 ask
            ' the user to change it. The two dimensional cases are not worded the same way.
            msg2_c04 = "wdx=0.0(２次元条件)ではkdr=1の計算が出来ません。kdr=0かkdr=2に変更します。"
            msg2_c05 = "wdy=0.0(２次元条件)ではkdr=2の計算が出来ません。kdr=0かkdr=1に変更してください。"
            msg2_c06 = "ksct=1(散乱界計算)はkdr=0(励振面がｘｙ面上)に限定されます。kdr=0に変更してください。"
            msg2_c07 = "xrm>0はkpx=0に限定されます。kpx=0に変更します。"
            msg2_c08 = "yrm>0はkpy=0に限定されます。kpy=0に変更します。"
            msg2_c09 = "crn=0.0は誤りです。crn=0.90に変更します。"

            msg5_c01 = "nk.datの編集結果を作業フォルダに保存します。"
            msg5_c02 = "材料名を入力してください。"
            ' msg5_c03 and msg5_c04 describe the name checks on Form5: a duplicate name and a name
            ' longer than 8 characters are each turned down.
            msg5_c03 = "同じ材料名が存在します。名前を変えてください。"
            msg5_c04 = "材料名は8文字以内にしてください。"

            msg6_c01 = "sub.datの編集結果を作業フォルダに保存します。"
            msg6_c02 = "points dataではありません。"
            msg6_c03 = "データが指定されていません。"
            msg6_c04 = "sub番号を入力してください。"
            ' msg6_c04 and msg6_c05 describe the number checks on Form6: a sub number must be
            ' given and must not already exist.
            msg6_c05 = "同じsub番号が存在します。番号を変えてください。"

            msg8_c01 = "起動しているWsbchを閉じてください。"
            ' Per this text, a typed folder name counts only after Enter is pressed.
            msg8_c02 = "フォルダ名が確定していません。フォルダ名を入力の後、Enterキーを押してください。"

            ' msg1_00 is the shared double-click hint applied to most input fields of Form1
            ' through Form4 below.
            msg1_00 = "ダブルクリックで情報を確認できます。"
            ' msg1_01 to msg1_44 are the Form1 tooltip texts. Each is bound to its control in the
            ' SetToolTip block below, not where it is assigned.
            msg1_01 = "構造設定条件の結果を描画します。"
            msg1_02 = "終了します。"
            msg1_02a = "設定データをクリアします。"
            msg1_03 = "既存の構造設定条件を読み込みます。"
            msg1_04 = "構造設定条件を書き込みます。"
            msg1_05 = "既存のデータから構造設定条件を読み込みます。"
            msg1_06 = "光源設定画面に移ります。"
            msg1_07 = "ソフトを選びます。"
            msg1_08 = "描画断面座標を選びます。"
            msg1_09 = "使用言語を選びます。"
            msg1_10 = "材料を設定するには行を指定して左の赤矢印ボタンをクリックしてください。"
            msg1_11 = "ベース層を設定するには行を指定して左の赤矢印ボタンをクリックしてください。"
            msg1_12 = "前景構造を設定するには行を指定して左の赤矢印ボタンをクリックしてください。"
            msg1_13 = "制限形状を設定するには行を指定して左の赤矢印ボタンをクリックしてください。"
            msg1_14 = "設定結果を指定行の上に挿入します。"
            msg1_15 = "設定結果を指定行に上書きします。"
            msg1_16 = "設定結果をキャンセルし元の指定行に戻ります。"
            msg1_17 = "設定結果を指定行の下に挿入します。"
            msg1_18 = "指定行が上に移ります。"
            msg1_19 = "指定行が下に移ります。"
            msg1_20 = "指定行を削除します。"
            msg1_21 = "指定行を編集します。"
            msg1_22 = "ｘｚ断面。"
            msg1_23 = "ｙｚ断面。"
            msg1_24 = "ｘｙ断面。"
            msg1_25 = "ｘｙ断面の層番号。"
            msg1_26 = "英語表記。"
            msg1_27 = "日本語表記。"
            msg1_28 = "sub.datで指定される前景構造の通し番号。"
            msg1_29 = "sub.datで指定される制限形状の行番号。"
            msg1_30 = "ダブルクリックで描画後の入出力データの情報を確認できます。"
            msg1_31 = "内部定義の材料を選択できます。"
            msg1_32 = "外部定義の材料を選択できます。"
            msg1_33 = "光源位置を設定します。"
            msg1_34 = "前景構造の参照を設定します。"
            msg1_35 = "前景構造の定義形態(内部／外部)を選択します。"
            msg1_36 = "内部定義の前景構造を選択します。"
            msg1_37 = "外部定義の前景構造を選択します。"
            msg1_38 = "制限形状の定義形態(内部／外部)を選択します。"
            msg1_39 = "内部定義の制限形状を選択します。"
            msg1_40 = "外部定義の制限形状を選択します。"
            msg1_41 = "領域を超えるのでx-shift(csx)を0.0にします。"
            msg1_42 = "領域を超えるのでy-shift(csy)を0.0にします。"
            msg1_43 = "それぞれのsetting欄の行変更に倣って、他のsetting欄の行指定値が変化します。"
            msg1_44 = "前の設定に戻します。"

            ' msg2_01 to msg2_12 are Form2's tooltips, used in the With Form2 block. msg3_* and
            ' msg4_* play the same part for Form3 and Form4.
            msg2_01 = "計算を実行します。"
            msg2_02 = "メイン画面に戻ります。"
            msg2_03 = "設定の光源条件を書き込みます。"
            msg2_04 = "既存のWsfデータの光源設定条件を読み込みます。"
            msg2_05 = "描画断面座標を選びます。"
            msg2_06 = "ダブルクリックで計算後の入出力データの情報を確認できます。"
            msg2_07 = "ｘｚ断面。"
            msg2_08 = "ｙｚ断面。"
            msg2_09 = "連続計算設定画面に移ります。。"
            msg2_10 = "散乱界の分析をします。 "
            msg2_11 = "kpls=0(CW発振)の場合に360度遠方界の分析をします。 "
            msg2_12 = "kpls≠0(パルス発振)の場合に周波数スペクトルの分析をします。"

            msg3_01 = "計算を実行します。"
            msg3_02 = "メイン画面に戻ります。"
            msg3_03 = "設定の光源条件を書き込みます。"
            msg3_04 = "既存のWsrデータの光源設定条件を読み込みます。"
            msg3_05 = "描画断面座標を選びます。"
            msg3_06 = "ダブルクリックで計算後の入出力データの情報を確認できます。"
            msg3_07 = "ｘｚ断面。"
            msg3_08 = "ｙｚ断面。"
            msg3_09 = "連続計算設定画面に移ります。"
            ' msg3_10 and msg3_11 go to Form3's CheckBox1 and CheckBox2, which make the source
            ' intensity uniform along x and y.
            msg3_10 = "ｘ方向の強度分布を一様にします。"
            msg3_11 = "ｙ方向の強度分布を一様にします。"

            msg4_01 = "計算を実行します。"
            msg4_02 = "メイン画面に戻ります。"
            msg4_03 = "設定の光源条件を書き込みます。"
            msg4_04 = "既存のWsbデータの光源設定条件を読み込みます。"
            msg4_05 = "描画断面座標を選びます。"
            msg4_06 = "ダブルクリックで計算後の入出力データの情報を確認できます。"
            msg4_07 = "ｘｚ断面。"
            msg4_08 = "ｙｚ断面。"
            msg4_09 = "連続計算設定画面に移ります。"

            ' msg5_* are the tooltips of Form5, the nk.dat material editor.
            msg5_01 = "メイン画面に戻ります。"
            msg5_02 = "材料名(８字以下の連続文字)を記載します。"
            msg5_03 = "貼り付けデータをクリアします。"
            msg5_04 = "分散データを貼り付けできます。"
            msg5_05 = "データを変換し、nk.datに追加します。"
            msg5_06 = "nk.datの指定項目を削除します。"
            msg5_07 = "nk.datの内容をクリアします。"
            msg5_08 = "nk.datの内容を保存します。"
            msg5_09 = "nk.datの内容を読み込みます。"
            msg5_10 = "nk.datの内容。"
            msg5_11 = "nk.datの材料項目。"

            ' msg6_* are the tooltips of Form6, the sub.dat shape editor, which takes point data
            ' or AFM data.
            msg6_01 = "メイン画面に戻ります。"
            msg6_02 = "ポイントデータを変換します。"
            msg6_03 = "ＡＦＭデータを変換します。"
            msg6_04 = "sub.datに追加されるデータの開始番号。"
            msg6_05 = "ＡＦＭデータのｘ、ｙ方向の刻み間隔。"
            msg6_06 = "ＡＦＭデータのｚ方向の刻み間隔。"
            msg6_07 = "図形データを貼り付けできます。"
            msg6_08 = "貼り付け内容をクリアします。"
            msg6_09 = "データを変換し、sub.datに追加します。"
            msg6_10 = "sub.datの指定項目を削除にします。"
            msg6_11 = "sub.datの内容をクリアします。"
            msg6_12 = "sub.datの内容を保存します。"
            msg6_13 = "sub.datの内容を読み込みます。"
            msg6_14 = "sub.datの内容を描画します。"
            msg6_15 = "sub.datの内容"
            msg6_16 = "sub.datの項目を整列します。"

            ' msg7_* are for Form7, the help window whose TextBox1 font was set at the top of this
            ' branch.
            msg7_01 = "画面を隠します。"
            msg7_02 = "パラメータの定義情報。"
            msg7_03 = "定義情報の補足図。"

            ' msg8_* are for Form8, which builds a series of input files from one swept parameter.
            msg8_01 = "メイン画面に戻ります。"
            msg8_02 = "連続入力データを保存します。"
            msg8_03 = "Wsbchを起動し入力データを登録します。"
            msg8_04 = "選択されたソフト名。"
            msg8_05 = "連続入力データの保存ディレクトリです。"
            msg8_06 = "パラメータ未設定。"
            msg8_07 = "波長をパラメータにします。"
            msg8_08 = "入射角をパラメータにします。"
            msg8_09 = "屈折率をパラメータにします。"
            msg8_10 = "パラメータとなる屈折率の材料番号。"
            msg8_11 = "層厚をパラメータにします。"
            msg8_12 = "パラメータとなる層の番号(複数設定可能)。"
            msg8_13 = "パラメータの初期値。"
            msg8_14 = "パラメータのステップ値(正負可能)。"
            msg8_15 = "パラメータの設定数。"
            ' Worked case per these texts: initial value 0.50, step 0.05 and count 5 describe the
            ' values 0.50, 0.55, 0.60, 0.65 and 0.70, each giving one named input file. A negative
            ' step runs downward.
            msg8_16 = "パラメータ値に対応したファイル名で連続入力データを生成します。"
            msg8_17 = "生成された連続入力データ。"

            ' msg9_* are for Form9, which shows input and output contents with copy, draw, save
            ' and tab-conversion buttons.
            msg9_01 = "画面を隠します。"
            msg9_02 = "入出力内容をクリップボードにコピーします。"
            msg9_03 = "出力内容を描画します。"
            msg9_04 = "入出力内容を保存します。"
            msg9_05 = "入出力内容の定義情報。"
            msg9_06 = "入出力内容。"
            msg9_07 = "スペースをTabに変換します。"

            ' Applies the texts set above as tooltips. Each message field must be assigned before
            ' its call here. SetToolTip receives the string value at the time of the call, and
            ' reassigning the field afterwards does not change a tooltip already set.
            ToolTip1.SetToolTip(Button_draw, msg1_01)
            ToolTip1.SetToolTip(Button_exit, msg1_02)
            ToolTip1.SetToolTip(Clear, msg1_02a)

            ToolTip1.SetToolTip(Open, msg1_03)
            ' The same ToolTip1 component holds every Form1 tooltip, so each call below replaces
            ' only the text of the control it names.
            ToolTip1.SetToolTip(Undo, msg1_44) '戻し
            ToolTip1.SetToolTip(Save, msg1_04)
            ToolTip1.SetToolTip(Transfer, msg1_05)
            ToolTip1.SetToolTip(Button_next, msg1_06)

            ' ListBox1 is read only once, when this handler runs. Choosing a different solver
            ' later does not reload the solver-specific msg1_* texts in this handler unless the
            ' language is switched again.
            ToolTip1.SetToolTip(ListBox1, msg1_07)
            ToolTip1.SetToolTip(Panel13, msg1_08)
            ToolTip1.SetToolTip(Panel16, msg1_09)

            ' The four HScrolledListBox controls are the Material, Base layer, Foreground and
            ' Restriction setting lists, M, B, F and L, per msg1_10 to msg1_13.
            ToolTip1.SetToolTip(HScrolledListBox_M, msg1_10) ' setting欄
            ToolTip1.SetToolTip(HScrolledListBox_B, msg1_11)
            ToolTip1.SetToolTip(HScrolledListBox_F, msg1_12)
            ToolTip1.SetToolTip(HScrolledListBox_L, msg1_13)

            ' Across the M, B, F and L lists the button suffix decides the text: 1 gets insert
            ' above, 0 overwrite, and 2 insert below.
            ToolTip1.SetToolTip(Add_M1, msg1_14)
            ToolTip1.SetToolTip(Add_B1, msg1_14)
            ToolTip1.SetToolTip(Add_F1, msg1_14) ' 上挿入
            ToolTip1.SetToolTip(Add_L1, msg1_14)

            ToolTip1.SetToolTip(Add_M0, msg1_15)
            ToolTip1.SetToolTip(Add_B0, msg1_15)
            ToolTip1.SetToolTip(Add_F0, msg1_15) ' 上書き
            ToolTip1.SetToolTip(Add_L0, msg1_15)

            ToolTip1.SetToolTip(Cancel_M, msg1_16)
            ToolTip1.SetToolTip(Cancel_B, msg1_16)
            ToolTip1.SetToolTip(Cancel_F, msg1_16) ' キャンセル
            ToolTip1.SetToolTip(Cancel_L, msg1_16)

            ToolTip1.SetToolTip(Add_M2, msg1_17)
            ToolTip1.SetToolTip(Add_B2, msg1_17)
            ToolTip1.SetToolTip(Add_F2, msg1_17) ' 下挿入
            ToolTip1.SetToolTip(Add_L2, msg1_17)

            ToolTip1.SetToolTip(Up_M, msg1_18)
            ToolTip1.SetToolTip(Up_B, msg1_18)
            ToolTip1.SetToolTip(Up_F, msg1_18) ' 上
            ToolTip1.SetToolTip(Up_L, msg1_18)

            ToolTip1.SetToolTip(Down_M, msg1_19)
            ToolTip1.SetToolTip(Down_B, msg1_19)
            ToolTip1.SetToolTip(Down_F, msg1_19) ' 下
            ToolTip1.SetToolTip(Down_L, msg1_19)

            ToolTip1.SetToolTip(Rm_M, msg1_20)
            ToolTip1.SetToolTip(Rm_B, msg1_20)
            ToolTip1.SetToolTip(Rm_F, msg1_20) ' 削除
            ToolTip1.SetToolTip(Rm_L, msg1_20)

            ToolTip1.SetToolTip(Edit_M, msg1_21)
            ToolTip1.SetToolTip(Edit_B, msg1_21)
            ToolTip1.SetToolTip(Edit_F, msg1_21) ' 編集
            ToolTip1.SetToolTip(Edit_L, msg1_21)

            ' The three plane radios and NumericUpDown_xy together choose the plotted cut. The
            ' layer number only matters for the xy plane, per msg1_25.
            ToolTip1.SetToolTip(RadioButton_xz, msg1_22) '断面ｐlane(xz)
            ToolTip1.SetToolTip(RadioButton_yz, msg1_23) '断面ｐlane(yz)
            ToolTip1.SetToolTip(RadioButton_xy, msg1_24) '断面ｐlane(xy)
            ToolTip1.SetToolTip(NumericUpDown_xy, msg1_25) '断面xy[lay(z軸方向層番号)]

            ' Each language radio gets its tip in Japanese on this path. The English path sets
            ' none.
            ToolTip1.SetToolTip(RadioButton_E, msg1_26)
            ToolTip1.SetToolTip(RadioButton_J, msg1_27)

            ToolTip1.SetToolTip(ListBox_F2, msg1_28) 'ファイル(foreground構造)名
            ToolTip1.SetToolTip(ListBox_L2, msg1_29) ' ファイル(restriction構造)名

            ToolTip1.SetToolTip(ListBox_M1, msg1_31)
            ToolTip1.SetToolTip(ListBox_M2, msg1_32)
            ToolTip1.SetToolTip(ListBox_B1, msg1_33)
            ToolTip1.SetToolTip(TextBox_B, msg1_34)

            ToolTip1.SetToolTip(ListBox_F1, msg1_35)

            ToolTip1.SetToolTip(ListBox_F4, msg1_36)
            ' ListBox_F2 was given msg1_28 above, and this call replaces it, so ListBox_F2 shows
            ' msg1_37. ListBox_L2 likewise ends with msg1_40, not msg1_29.
            ToolTip1.SetToolTip(ListBox_F2, msg1_37)
            ToolTip1.SetToolTip(ListBox_L1, msg1_38)
            ToolTip1.SetToolTip(ListBox_L4, msg1_39)
            ToolTip1.SetToolTip(ListBox_L2, msg1_40)

            ToolTip1.SetToolTip(TextBox_M3, msg1_00)
            ToolTip1.SetToolTip(TextBox_M4, msg1_00)
            ToolTip1.SetToolTip(TextBox_M5, msg1_00)
            ToolTip1.SetToolTip(NumericUpDown_B, msg1_00)
            ToolTip1.SetToolTip(NumericUpDown_Bp, msg1_00)
            ToolTip1.SetToolTip(TextBox_B1, msg1_00)
            ToolTip1.SetToolTip(TextBox_B, msg1_00)
            ToolTip1.SetToolTip(NumericUpDown_F, msg1_00)
            ToolTip1.SetToolTip(TextBox_F, msg1_00)
            ToolTip1.SetToolTip(TextBox_F1, msg1_00)
            ToolTip1.SetToolTip(TextBox_F2, msg1_00)
            ToolTip1.SetToolTip(TextBox_F3, msg1_00)
            ToolTip1.SetToolTip(TextBox_F4, msg1_00)
            ToolTip1.SetToolTip(TextBox_F5, msg1_00)
            ToolTip1.SetToolTip(TextBox_F6, msg1_00)
            ToolTip1.SetToolTip(TextBox_F7, msg1_00)
            ToolTip1.SetToolTip(TextBox_F8, msg1_00)
            ToolTip1.SetToolTip(TextBox_F9, msg1_00)
            ToolTip1.SetToolTip(TextBox_L1, msg1_00)
            ToolTip1.SetToolTip(TextBox_L2, msg1_00)
            ToolTip1.SetToolTip(TextBox_L3, msg1_00)
            ToolTip1.SetToolTip(TextBox_L4, msg1_00)
            ToolTip1.SetToolTip(TextBox_L5, msg1_00)
            ToolTip1.SetToolTip(TextBox_L6, msg1_00)
            ToolTip1.SetToolTip(TextBox_L7, msg1_00)
            ToolTip1.SetToolTip(TextBox_L8, msg1_00)
            ToolTip1.SetToolTip(TextBox_A1, msg1_00)
            ToolTip1.SetToolTip(TextBox_A2, msg1_00)
            ToolTip1.SetToolTip(TextBox_A3, msg1_00)
            ToolTip1.SetToolTip(TextBox_A4, msg1_00)

            ' A ToolTip keeps one text per control, so the last SetToolTip call wins. These
            ' msg1_00 calls replace the specific tips given above to ListBox_M1, ListBox_M2,
            ' ListBox_F1, ListBox_F4, ListBox_L1 and ListBox_L4. Moving this group earlier would
            ' change what each of those controls shows.
            ToolTip1.SetToolTip(ListBox_M1, msg1_00)
            ToolTip1.SetToolTip(ListBox_M2, msg1_00)
            ToolTip1.SetToolTip(ListBox_M3, msg1_00)
            ToolTip1.SetToolTip(ListBox_F1, msg1_00)
            ToolTip1.SetToolTip(ListBox_F4, msg1_00)
            ToolTip1.SetToolTip(ListBox_L1, msg1_00)
            ToolTip1.SetToolTip(ListBox_L4, msg1_00)

            ToolTip1.SetToolTip(TextBox_S1, msg1_00)
            ToolTip1.SetToolTip(TextBox_S2, msg1_00)
            ToolTip1.SetToolTip(TextBox_S3, msg1_00)
            ToolTip1.SetToolTip(TextBox_S4, msg1_00)

            ' Replaces the msg1_33 tip set earlier on ListBox_B1. TextBox_B's msg1_34 is replaced
            ' by msg1_00 in the same way.
            ToolTip1.SetToolTip(ListBox_B1, msg1_00)
            ToolTip1.SetToolTip(Label_F, msg1_00)
            ToolTip1.SetToolTip(Label_L, msg1_00)

            ' Form2 through Form9 get their tooltips from this handler. Form10 is hidden above but
            ' gets no tooltips here.
            With Form2
                ' Form2 to Form6 and Form8 are also reached through default instances, so these
                ' With blocks create any of them that do not exist yet.
                .ToolTip1.SetToolTip(.Run, msg2_01)
                .ToolTip1.SetToolTip(.Button_Return, msg2_02)

                .ToolTip1.SetToolTip(.Save, msg2_03)
                .ToolTip1.SetToolTip(.Transfer, msg2_04)
                .ToolTip1.SetToolTip(.Panel13, msg2_05)
                .ToolTip1.SetToolTip(.RadioButton_xz, msg2_07)
                .ToolTip1.SetToolTip(.RadioButton_yz, msg2_08)

                .ToolTip1.SetToolTip(.Serial, msg2_09)
                ' These three check boxes control the scattered-field, far-field and spectrum
                ' runs. The far-field and spectrum ones carry the kpls conditions also given in
                ' msg2_c02 and msg2_c03.
                .ToolTip1.SetToolTip(.CheckBox_SC0, msg2_10)
                .ToolTip1.SetToolTip(.CheckBox_F, msg2_11)
                .ToolTip1.SetToolTip(.CheckBox_SP0, msg2_12)

                .ToolTip1.SetToolTip(.TextBox_L2, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_L5, msg1_00)

                .ToolTip1.SetToolTip(.TextBox_I1, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_I2, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_I3, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_I4, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_I5, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_I6, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_I7, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_I8, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_I9, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_Ia, msg1_00)
                .ToolTip1.SetToolTip(.NumericUpDown_Ib, msg1_00)
                .ToolTip1.SetToolTip(.NumericUpDown_Ic, msg1_00)
                .ToolTip1.SetToolTip(.NumericUpDown_SC1, msg1_00)
                .ToolTip1.SetToolTip(.NumericUpDown_SC2, msg1_00)
                .ToolTip1.SetToolTip(.NumericUpDown_SC3, msg1_00)

                .ToolTip1.SetToolTip(.NumericUpDown_F1, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_F2, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_F3, msg1_00)
                .ToolTip1.SetToolTip(.NumericUpDown_SP1, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_SP2, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_SP3, msg1_00)

                .ToolTip1.SetToolTip(.NumericUpDown_G2, msg1_00)
                .ToolTip1.SetToolTip(.NumericUpDown_G3, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_G6, msg1_00)

                .ToolTip1.SetToolTip(.ListBox_L1, msg1_00)
                .ToolTip1.SetToolTip(.ListBox_L3, msg1_00)
                .ToolTip1.SetToolTip(.ListBox_L4, msg1_00)

                .ToolTip1.SetToolTip(.ListBox_G1, msg1_00)
                .ToolTip1.SetToolTip(.ListBox_G4, msg1_00)
                .ToolTip1.SetToolTip(.ListBox_G5, msg1_00)
                .ToolTip1.SetToolTip(.ListBox_G7, msg1_00)

                .ToolTip1.SetToolTip(.NumericUpDown_B1, msg1_00)
                .ToolTip1.SetToolTip(.ListBox_L6, msg1_00)
                .ToolTip1.SetToolTip(.ListBox_L7, msg1_00)
                .ToolTip1.SetToolTip(.NumericUpDown_G8, msg1_00)
            End With

            With Form3
                .ToolTip1.SetToolTip(.Run, msg3_01)
                .ToolTip1.SetToolTip(.Button_Return, msg3_02)

                .ToolTip1.SetToolTip(.Save, msg3_03)
                .ToolTip1.SetToolTip(.Transfer, msg3_04)
                .ToolTip1.SetToolTip(.Panel13, msg3_05)
                .ToolTip1.SetToolTip(.RadioButton_xz, msg3_07)
                .ToolTip1.SetToolTip(.RadioButton_yz, msg3_08)

                .ToolTip1.SetToolTip(.Serial, msg3_09)
                ' Form3's two uniform-intensity check boxes get their own tips. Its other inputs
                ' share msg1_00.
                .ToolTip1.SetToolTip(.CheckBox1, msg3_10)
                .ToolTip1.SetToolTip(.CheckBox2, msg3_11)

                .ToolTip1.SetToolTip(.TextBox_G1, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_G2, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_G3, msg1_00)

                .ToolTip1.SetToolTip(.TextBox_I1, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_I2, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_I3, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_I4, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_I6, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_I7, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_I8, msg1_00)

                .ToolTip1.SetToolTip(.ListBox_G4, msg1_00)
                .ToolTip1.SetToolTip(.NumericUpDown_B1, msg1_00)
                .ToolTip1.SetToolTip(.NumericUpDown_G5, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_I5a, msg1_00)
            End With

            With Form4
                .ToolTip1.SetToolTip(.Run, msg4_01)
                .ToolTip1.SetToolTip(.Button_Return, msg4_02)

                .ToolTip1.SetToolTip(.Save, msg4_03)
                .ToolTip1.SetToolTip(.Transfer, msg4_04)
                .ToolTip1.SetToolTip(.Panel13, msg4_05)
                .ToolTip1.SetToolTip(.RadioButton_xz, msg4_07)
                .ToolTip1.SetToolTip(.RadioButton_yz, msg4_08)

                ' Form4's Serial button shares its wording with Form2 and Form3, through msg4_09,
                ' msg2_09 and msg3_09.
                .ToolTip1.SetToolTip(.Serial, msg4_09)

                .ToolTip1.SetToolTip(.NumericUpDown_G1, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_G2, msg1_00)
                .ToolTip1.SetToolTip(.NumericUpDown_G4, msg1_00)
                .ToolTip1.SetToolTip(.NumericUpDown_G5, msg1_00)

                .ToolTip1.SetToolTip(.TextBox_I1, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_I2, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_I3, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_I5, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_I6, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_I7, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_I8, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_I9, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_Ia, msg1_00)
                .ToolTip1.SetToolTip(.TextBox_Ib, msg1_00)

                .ToolTip1.SetToolTip(.ListBox_G3, msg1_00)
                .ToolTip1.SetToolTip(.ListBox_I4, msg1_00)
                .ToolTip1.SetToolTip(.ListBox_Ic, msg1_00)
                .ToolTip1.SetToolTip(.NumericUpDown_B1, msg1_00)
            End With

            ' Form5's tips follow its nk.dat workflow: name, paste, convert and add, delete,
            ' clear, save and open.
            With Form5
                .ToolTip1.SetToolTip(.Return_nk, msg5_01)
                .ToolTip1.SetToolTip(.TextBox_name, msg5_02)

                .ToolTip1.SetToolTip(.Button_nk1, msg5_03)
                .ToolTip1.SetToolTip(.TextBox_nk, msg5_04)
                .ToolTip1.SetToolTip(.Add_nk, msg5_05)
                .ToolTip1.SetToolTip(.Rm_nk, msg5_06)
                .ToolTip1.SetToolTip(.Button_nk2, msg5_07)
                .ToolTip1.SetToolTip(.Save, msg5_08)
                .ToolTip1.SetToolTip(.Open, msg5_09)
                .ToolTip1.SetToolTip(.ListBox_nk, msg5_10)
                .ToolTip1.SetToolTip(.ListBox1, msg5_11)
            End With

            ' Form6's two radio buttons choose between point data and AFM data conversion.
            With Form6
                .ToolTip1.SetToolTip(.Button_sb, msg6_01)
                .ToolTip1.SetToolTip(.RadioButton_sb1, msg6_02)
                .ToolTip1.SetToolTip(.RadioButton_sb2, msg6_03)
                .ToolTip1.SetToolTip(.TextBox_sb1, msg6_04)
                .ToolTip1.SetToolTip(.TextBox_sb2, msg6_05)
                .ToolTip1.SetToolTip(.TextBox_sb3, msg6_06)
                .ToolTip1.SetToolTip(.TextBox_sb, msg6_07)

                .ToolTip1.SetToolTip(.Button_sb1, msg6_08)
                .ToolTip1.SetToolTip(.Add_sb, msg6_09)
                .ToolTip1.SetToolTip(.Rm_sb, msg6_10)
                .ToolTip1.SetToolTip(.Button_sb2, msg6_11)
                .ToolTip1.SetToolTip(.Save, msg6_12)
                .ToolTip1.SetToolTip(.Open, msg6_13)
                .ToolTip1.SetToolTip(.Button_draw, msg6_14)
                .ToolTip1.SetToolTip(.ListBox_sb, msg6_15)
                .ToolTip1.SetToolTip(.Button_sort, msg6_16)
            End With

            ' Form7's TextBox1 holds the parameter definition shown on double-click, and
            ' PictureBox1 holds the figure that goes with it.
            With Form7
                .ToolTip1.SetToolTip(.Button1, msg7_01)
                .ToolTip1.SetToolTip(.TextBox1, msg7_02)
                .ToolTip1.SetToolTip(.PictureBox1, msg7_03)
            End With

            With Form8
                .ToolTip1.SetToolTip(.Button_Return, msg8_01)
                .ToolTip1.SetToolTip(.Save, msg8_02)
                ' The button named Wsbch launches the batch runner and registers the generated
                ' inputs, per msg8_03. msg8_c01 asks the user to close any copy already running.
                .ToolTip1.SetToolTip(.Wsbch, msg8_03)
                .ToolTip1.SetToolTip(.ListBox1, msg8_04)
                .ToolTip1.SetToolTip(.TextBox3, msg8_05)

                .ToolTip1.SetToolTip(.RadioButton_nothing, msg8_06)
                .ToolTip1.SetToolTip(.RadioButton_Lam, msg8_07)
                .ToolTip1.SetToolTip(.RadioButton_th, msg8_08)
                .ToolTip1.SetToolTip(.RadioButton_an, msg8_09)
                .ToolTip1.SetToolTip(.TextBox_tk, msg8_10)
                .ToolTip1.SetToolTip(.RadioButton_tk, msg8_11)
                ' Same control as two lines above, so TextBox_tk ends with msg8_12 and msg8_10 is
                ' not shown.
                .ToolTip1.SetToolTip(.TextBox_tk, msg8_12)
                .ToolTip1.SetToolTip(.TextBox1, msg8_13)
                .ToolTip1.SetToolTip(.TextBox2, msg8_14)
                .ToolTip1.SetToolTip(.NumericUpDown1, msg8_15)
                .ToolTip1.SetToolTip(.Convert, msg8_16)
                .ToolTip1.SetToolTip(.ListBox_name, msg8_17)
            End With

            With Form9
                .ToolTip1.SetToolTip(.Button1, msg9_01)
                .ToolTip1.SetToolTip(.Button2, msg9_02)
                ' Button4 gets the draw text and Button3 the save text, so the tooltip order does
                ' not follow the button numbers.
                .ToolTip1.SetToolTip(.Button4, msg9_03)
                .ToolTip1.SetToolTip(.Button3, msg9_04)
                .ToolTip1.SetToolTip(.TextBox1, msg9_05)
                .ToolTip1.SetToolTip(.RichTextBox1, msg9_06)
                ' CheckBox1 converts spaces to tabs in the shown contents, per msg9_07.
                .ToolTip1.SetToolTip(.CheckBox1, msg9_07)
            End With
        End If
    End Sub
End Class
