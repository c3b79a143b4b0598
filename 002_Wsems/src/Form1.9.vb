Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handler for the Japanese radio button. When J becomes checked, only E is cleared and nothing
    ''' else changes. When J is cleared, E is checked and every help text, dialog text and tooltip
    ''' for Form1 through Form9 is rewritten in English. This method reads ListBox1 once, so the
    ''' tool-dependent texts match whichever tool is selected when it runs.
    ''' </summary>
    Private Sub RadioButton_J_CheckedChanged(sender As Object, e As EventArgs)
        ' Nothing is rebuilt on the checked side. Every English text lives in the Else branch, and
        ' this method sets no Japanese texts.
        If RadioButton_J.Checked = True Then
            ' Checking J has no effect in this handler beyond clearing E. Fonts, msg fields and
            ' tooltips keep the values from the last English pass, or whatever they held before. A
            ' RadioButton raises CheckedChanged only when its value actually changes, so this line
            ' does nothing if E is already clear.
            RadioButton_E.Checked = False
        Else
            ' E is set explicitly in both branches, which keeps E and J opposite without relying
            ' on the buttons' grouping.
            RadioButton_E.Checked = True
            ' fnt0 is a field, not a local, so this family name is still in it after the handler
            ' returns.
            fnt0 = "Times new roman"
            ' The size 12 is in points, the default unit of this Font constructor. Only TextBox1
            ' on Form7 and Form9 changes font; the tooltips below show Form7's as the parameter
            ' definition box and Form9's as the input/output definition box.
            Form7.TextBox1.Font = New System.Drawing.Font(fnt0, 12, FontStyle.Regular)
            ' Two separate Font objects are built, one for each box, so a later change to one
            ' box's font leaves the other as it is. Both constructors read fnt0, which is assigned
            ' just above. If these lines ran before that assignment, the boxes would get whatever
            ' family fnt0 held before.
            Form9.TextBox1.Font = New System.Drawing.Font(fnt0, 12, FontStyle.Regular)

            ' ListBox1 chooses the tool: index 0 gives the Wsf texts and index 1 the Wsr texts.
            ' Every other index, including -1 when nothing is selected, falls into the last branch
            ' and gets the Wsb texts. All three branches write the same msg1_ variables, so only
            ' one tool's version exists at a time.
            If ListBox1.SelectedIndex = 0 Then
                ' A worked example of the quarter-wavelength limit: at Lam = 0.6 µm, dxy has to
                ' stay below 0.15 µm.
                msg1_a03 = "dxy : Grid interval in x and y direction (µm). " &
                    "It should be less than 1/4 of the wavelength."
                ' A worked example of the dz rule in this text: tk = 1.0 µm and dz = 0.3 µm give
                ' tk/dz = 3.33. That rounds up to 4 steps, so the layer uses 1.0/4 = 0.25 µm. The
                ' Wsr and Wsb versions repeat the rule without the quarter-wavelength sentence.
                msg1_a04 = "dz : Grid interval in z-direction (µm). " &
                    "It should be less than 1/4 of the wavelength. " &
                    "For layers where the thickness tk cannot be divided by dz, " &
                    "the grid interval is estimated by dividing tk by a roundup integer of tk/dz." 'Wsf
                ' The ko sentence is the same in all three branches. A change to its wording has
                ' to be copied into each branch, or the old text comes back whenever a different
                ' tool is selected.
                msg1_m06 = "ko : Whether to output light-amount detected by a designated material or not ?"
                ' The tools use different kl sets. Wsf fills kl=0 to 3 (b00, b00a, b03, b03a), Wsr
                ' fills kl=0 and 1 (b00, b01a), and Wsb only kl=0.
                msg1_b00 = "kl=0 : Light-source is not set at the designated layer. " &
                    "If all layers are the same condition as this, the bottom surface for cos(th)>=0, " &
                    "or the top surface for cos(th)<0 becomes the light-source position. " &
                    "Time-averaged intensity distributions at boundary surfaces for each layer are output to " &
                    "i_xy.out from -z side to +z side. Intensity distributions at the source position is also output to " &
                    "i_xy_t.out at time intervals." 'Wsf
                ' msg1_b00a, msg1_b03 and msg1_b03a are assigned only in this index-0 branch. When
                ' index 1 or the last branch runs, they keep the value they held before this call.
                msg1_b00a = "kl=1 : Light-source is set at the center of the designated layer. " &
                    "Time-averaged intensity distributions at the source position or boundary surfaces for each layer " &
                    "are output to i_xy.out from -z side to +z side. " &
                    "Intensity distribution at the source position is also output to i_xy_t.out at time intervals." 'Wsf
                ' kl=2 and kl=3 differ only in which surface of the layer is sampled: the upper
                ' surface here, the lower one in msg1_b03a. Both write only the time-interval file
                ' i_xy_t.out that msg2_t03 describes.
                msg1_b03 = "kl=2 : Intensity distributions at the upper surface of the designated layer are output to " &
                    "i_xy_t.out at time intervals. Below the figure, setting examples are shown to draw separately " &
                    "the distributions for each cross-section." 'Wsf
                ' The kl=0 and kl=1 texts mention the time-averaged i_xy.out. The kl=2 and kl=3
                ' texts do not, so these two source settings are described only through the
                ' time-interval file.
                msg1_b03a = "kl=3 : Intensity distributions at the lower surface of the designated layer are output to " &
                    "i_xy_t.out at time intervals. Below the figure, setting examples are shown to draw separately " &
                    "the distributions for each cross-section." 'Wsf
                ' kp is "Not operated." for Wsf and Wsr. Only the last branch gives it a meaning.
                msg1_b05 = "kp : Not operated."
                ' The paragraph after vbCrLf is the matrix layout shared by every distribution
                ' file. A worked example of its rule (C + B)∙10^A: with A = -2 and B = -100, a
                ' stored element C = 70 stands for (70 - 100)∙10^-2 = -0.3. This is how negative
                ' values are written as positive integers. The paragraph is repeated in every file
                ' text in all branches and below, so a change to the layout must be made in every
                ' copy.
                msg1_t06 = "m_z045.out：" &
                    "cross-sectional distribution with 45-degrees rotation around z-axis for material numbers.  " & vbCrLf &
                    " First row of each distribution： number of columns (radius-direction), " &
                    "number of rows (z-direction), width in r-direction (µm), " &
                    "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                    "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                    "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
                ' The 135-degree cut is the 45-degree cut turned a further 135 - 45 = 90 degrees
                ' about z. The pair therefore gives two perpendicular diagonal sections through
                ' the structure.
                msg1_t07 = "m_z135.out：" &
                    "cross-sectional distribution with 135-degrees rotation around z-axis for material numbers. " & vbCrLf &
                    " First row of each distribution： number of columns (radius-direction), " &
                    "number of rows (z-direction), width in r-direction (µm), " &
                    "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                    "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                    "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
                ' The n_ files use the same six-value first row and the same (C + B)∙10^A encoding
                ' as the m_ files. Across the m_, n_ and k_ families, only the quantity named in
                ' the first sentence changes.
                msg1_t11 = "n_z045.out：" &
                    "cross-sectional distribution with 45-degrees rotation around z-axis for refractive indexes. " & vbCrLf &
                    " First row of each distribution： number of columns (radius-direction), " &
                    "number of rows (z-direction), width in r-direction (µm), " &
                    "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                    "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                    "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
                ' A worked example of the encoding for an index: n = 1.46 can be stored as C = 146
                ' with A = -2 and B = 0, because (146 + 0)∙10^-2 = 1.46.
                msg1_t12 = "n_z135.out：" &
                    "cross-sectional distribution with 135-degrees rotation around z-axis for refractive indexes. " & vbCrLf &
                    " First row of each distribution： number of columns (radius-direction), " &
                    "number of rows (z-direction), width in r-direction (µm), " &
                    "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                    "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                    "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
                ' A worked example for an extinction coefficient: 0.002 fits the rule with C = 2,
                ' A = -3 and B = 0, because (2 + 0)∙10^-3 = 0.002.
                msg1_t16 = "k_z045.out：" &
                    "cross-sectional distribution with 45-degrees rotation around z-axis for extinction coefficients. " & vbCrLf &
                    " First row of each distribution： number of columns (radius-direction), " &
                    "number of rows (z-direction), width in r-direction (µm), " &
                    "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                    "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                    "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
                ' msg1_t06, t07, t11, t12, t16 and t17 are the only file texts that this If
                ' chooses per tool. The xy, xz and yz texts for the m_, n_ and k_ families are
                ' assigned once, after End If.
                msg1_t17 = "k_z135.out：" &
                    "cross-sectional distribution with 135-degrees rotation around z-axis for extinction coefficients. " & vbCrLf &
                    " First row of each distribution： number of columns (radius-direction), " &
                    "number of rows (z-direction), width in r-direction (µm), " &
                    "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                    "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                    "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."

            ElseIf ListBox1.SelectedIndex = 1 Then
                ' For Wsr, dxy is the larger of the x and y intervals, so dx and dy can differ.
                ' That is why the rotated-section texts in this branch and the last one add "(in
                ' case of dx=dy)". In the Wsf branch a single dxy covers both x and y, so those
                ' texts omit it.
                msg1_a03 = "dxy : Grid interval in x or y direction (µm), whichever is larger." 'Wsr
                ' A worked example of the round-up rule for Wsr: tk = 0.5 µm with dz = 0.2 µm
                ' gives tk/dz = 2.5. That rounds up to 3 steps, so the layer uses 0.5/3 ≈ 0.167
                ' µm.
                msg1_a04 = "dz : Grid interval in z-direction (µm). " &
                    "For layers where the thickness tk cannot be divided by dz, " &
                    "the grid interval is estimated by dividing tk by a roundup integer of tk/dz." 'Wsr
                ' Each branch has to assign every field the three branches share. If one branch
                ' skipped this line, switching tools would leave the text written by whichever
                ' branch ran last.
                msg1_m06 = "ko : Whether to output light-amount detected by a designated material or not ?"
                ' Unlike the Wsf kl=0 text, this one names the source planes as z=0 and z=Σtk and
                ' leaves out the time-averaged wording and i_xy_t.out. A worked example: th = 120
                ' degrees gives cos(th) = -0.5 < 0, so the source sits on the top surface.
                msg1_b00 = "kl=0 : Light-source is not set at the designated layer. " &
                    "If all layers are in the same condition, the bottom surface (z=0) for cos(th)>=0 " &
                    "or the top surface (z=Σtk) for cos(th)<0 becomes the light-source position. " &
                    "Intensity distributions at boundary surfaces for each layer are output to " &
                    "i_xy.out from -z side to +z side." 'Wsr
                ' msg1_b01a is assigned only in this branch. With index 0 or the last branch
                ' selected, it is left as it was.
                msg1_b01a = "kl=1 : Light-source is set at the lower surface (for cos(th)>0) or upper surface (for cos(th)<0) " &
                    "of the designated layer (Layer k). Intensity distributions at boundary surfaces for " &
                    "each layer are output to i_xy.out from -z side to +z side." 'Wsr
                ' Wsr uses the same "not operated" kp text as Wsf. Only the last branch gives
                ' msg1_b05 a working meaning.
                msg1_b05 = "kp : Not operated."
                ' From here to msg1_t17, the Wsr texts are identical character for character to
                ' the Wsb texts in the last branch. The two branches therefore differ only in
                ' msg1_a03, msg1_b00, msg1_b01a and msg1_b05.
                msg1_t06 = "m_z045.out：" &
                    "cross-sectional distribution with 45-degrees (in case of dx=dy) rotation around z-axis for material numbers.  " & vbCrLf &
                    " First row of each distribution： number of columns (radius-direction), " &
                    "number of rows (z-direction), width in r-direction (µm), " &
                    "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                    "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                    "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
                ' msg1_t06 and msg1_t07 are assigned together in every branch. After this method
                ' runs, the two diagonal material texts therefore always belong to the same tool.
                msg1_t07 = "m_z135.out：" &
                    "cross-sectional distribution with 135-degrees (in case of dx=dy) rotation around z-axis for material numbers. " & vbCrLf &
                    " First row of each distribution： number of columns (radius-direction), " &
                    "number of rows (z-direction), width in r-direction (µm), " &
                    "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                    "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                    "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
                ' As in the first branch, the layout paragraph after vbCrLf is unchanged. Only the
                ' qualifier inserted after the angle sets this text apart from the Wsf version.
                msg1_t11 = "n_z045.out：" &
                    "cross-sectional distribution with 45-degrees (in case of dx=dy) rotation around z-axis for refractive indexes. " & vbCrLf &
                    " First row of each distribution： number of columns (radius-direction), " &
                    "number of rows (z-direction), width in r-direction (µm), " &
                    "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                    "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                    "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
                ' A worked example of the first row: 200, 150, 4.0, 3.0, -3, 0 describes 200
                ' columns along the radius and 150 rows in z, covering 4.0 µm by 3.0 µm. Each
                ' stored C then stands for C∙10^-3.
                msg1_t12 = "n_z135.out：" &
                    "cross-sectional distribution with 135-degrees (in case of dx=dy) rotation around z-axis for refractive indexes. " & vbCrLf &
                    " First row of each distribution： number of columns (radius-direction), " &
                    "number of rows (z-direction), width in r-direction (µm), " &
                    "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                    "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                    "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
                ' Where the extinction coefficient is zero and B = 0, the stored element is C = 0,
                ' since (0 + 0)∙10^A is 0 for any A.
                msg1_t16 = "k_z045.out：" &
                    "cross-sectional distribution with 45-degrees (in case of dx=dy) rotation around z-axis for extinction coefficients. " & vbCrLf &
                    " First row of each distribution： number of columns (radius-direction), " &
                    "number of rows (z-direction), width in r-direction (µm), " &
                    "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                    "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                    "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
                msg1_t17 = "k_z135.out：" &
                    "cross-sectional distribution with 135-degrees (in case of dx=dy) rotation around z-axis for extinction coefficients. " & vbCrLf &
                    " First row of each distribution： number of columns (radius-direction), " &
                    "number of rows (z-direction), width in r-direction (µm), " &
                    "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                    "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                    "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."

            Else
                ' For Wsb, dxy is only a target. The intervals actually used are listed in wsb.out
                ' and can differ from the value typed in.
                msg1_a03 = "dxy : Target grid interval in x or y direction (µm), whichever is larger. " &
                    "The accurate intervals are displayed in wsb.out. It should be less than 1/4 of the wavelength." 'Wsb
                ' This dz text is identical to the Wsr version. For Wsb, msg1_b05 adds a second
                ' way to split a layer, dividing tk by kp instead of working from dz.
                msg1_a04 = "dz : Grid interval in z-direction (µm). " &
                    "For layers where the thickness tk cannot be divided by dz, " &
                    "the grid interval is estimated by dividing tk by a roundup integer of tk/dz." 'Wsb
                ' The trailing 'Wsb is a VB comment and not part of the string, so this text
                ' matches the ko text of the other two branches exactly.
                msg1_m06 = "ko : Whether to output light-amount detected by a designated material or not ?" 'Wsb
                ' For Wsb the source is always the bottom surface, so this branch has no kl=1
                ' text.
                msg1_b00 = "kl=0 : Light-source is set at the bottom surface. " &
                    "Intensity distributions at boundary surfaces for each layer are output to " &
                    "i_xy.out from -z side to +z side." 'Wsb
                ' For Wsb, kp takes the place of dz. For example, a layer with tk = 2.0 µm and kp
                ' = 4 is split into 0.5 µm steps. kp = 1 leaves the layer as one step, which this
                ' text calls decimated calculation for homogeneous layers.
                msg1_b05 = "kp : Instead of the gtid interval, the layer thickness is divided by kp. " &
                    "In case of a homogeneous layer, decimated calculation is enabled by setting kp=1." 'Wsb
                ' This literal is split into three pieces instead of two, but the joined string is
                ' the same as the Wsr text for m_z045.out.
                msg1_t06 = "m_z045.out：" & "cross-sectional distribution with 45-degrees (in case of dx=dy) " &
                    "rotation around z-axis for material numbers.  " & vbCrLf &
                    " First row of each distribution： number of columns (radius-direction), " &
                    "number of rows (z-direction), width in r-direction (µm), " &
                    "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                    "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                    "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
                ' This text repeats the Wsr 135-degree material text exactly. Wsr and Wsb wording
                ' stays in step only if both branches are edited together.
                msg1_t07 = "m_z135.out：" &
                    "cross-sectional distribution with 135-degrees (in case of dx=dy) rotation around z-axis for material numbers. " & vbCrLf &
                    " First row of each distribution： number of columns (radius-direction), " &
                    "number of rows (z-direction), width in r-direction (µm), " &
                    "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                    "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                    "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
                ' In this branch all six rotated texts carry the dx=dy qualifier. This fits the
                ' Wsb dxy text, which takes the larger of the x and y intervals as its target.
                msg1_t11 = "n_z045.out：" &
                    "cross-sectional distribution with 45-degrees (in case of dx=dy) rotation around z-axis for refractive indexes. " & vbCrLf &
                    " First row of each distribution： number of columns (radius-direction), " &
                    "number of rows (z-direction), width in r-direction (µm), " &
                    "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                    "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                    "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
                msg1_t12 = "n_z135.out：" &
                    "cross-sectional distribution with 135-degrees (in case of dx=dy) rotation around z-axis for refractive indexes. " & vbCrLf &
                    " First row of each distribution： number of columns (radius-direction), " &
                    "number of rows (z-direction), width in r-direction (µm), " &
                    "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                    "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                    "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
                ' Another worked example of the encoding: 0.0125 fits (C + B)∙10^A with C = 125, B
                ' = 0 and A = -4.
                msg1_t16 = "k_z045.out：" &
                    "cross-sectional distribution with 45-degrees (in case of dx=dy) rotation around z-axis for extinction coefficients. " & vbCrLf &
                    " First row of each distribution： number of columns (radius-direction), " &
                    "number of rows (z-direction), width in r-direction (µm), " &
                    "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                    "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                    "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
                msg1_t17 = "k_z135.out：" &
                    "cross-sectional distribution with 135-degrees (in case of dx=dy) rotation around z-axis for extinction coefficients. " & vbCrLf &
                    " First row of each distribution： number of columns (radius-direction), " &
                    "number of rows (z-direction), width in r-direction (µm), " &
                    "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                    "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                    "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."

            End If

            ' From here on, the texts do not depend on ListBox1 and are set the same for every
            ' tool. Prefix msg1_ covers the structure settings, msg2_ Wsf (wsf.dat), msg3_ Wsr
            ' (wsr.dat) and msg4_ Wsb (wsb.dat). msg5_ to msg9_ belong to the Form5 to Form9
            ' tooltips below.
            msg1_t00 = "wsems.dat : Structural information data."
            ' nk.dat is the dispersion table described in msg1_m02: a material name of eight or
            ' fewer characters, followed by rows of wavelength, refractive index and extinction
            ' coefficient.
            msg1_t01 = "nk.dat：Refractive index dispersion data."
            ' sub.dat is the file that kd=1 points to, both for foreground structures (msg1_f_2a)
            ' and for restriction shapes (msg1_l01b).
            msg1_t02 = "sub.dat：Structure auxiliary data."
            ' The m_, n_ and k_ xy files hold one distribution per layer boundary, stacked from -z
            ' to +z.
            msg1_t03 = "m_xy.out：xy cross-sectional distribution of material numbers. " &
                "The results for the boundary surfaces of each layer are added from -z side to +z side. " & vbCrLf &
                " First row of each distribution： number of columns (x-direction), number of rows (y-direction), " &
                "width in x-direction (µm), width in y-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            ' csy and csx are the cut positions described in msg1_s03 and msg1_s04. xz sections
            ' are taken at y = csy, and yz sections at x = csx.
            msg1_t04 = "m_xz.out：xz cross-sectional (y = csy) distribution of material numbers. " & vbCrLf &
                " First row of each distribution： number of columns (x-direction), number of rows (z-direction), " &
                "width in x-direction (µm), width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            ' The yz file swaps y in for x: columns run along y, and the section is taken at x =
            ' csx instead of y = csy.
            msg1_t05 = "m_yz.out：yz cross-sectional (x = csx) distribution of material numbers. " & vbCrLf &
                " First row of each distribution： number of columns (y-direction), number of rows (z-direction), " &
                "width in y-direction (µm), width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            ' Like m_xy.out, this file appends one distribution per layer boundary, so its first
            ' block is the lowest (-z) surface.
            msg1_t08 = "n_xy.out：xy cross-sectional distribution of refractive indexes. " &
                "The results for the boundary surfaces of each layer are added from -z side to +z side. " & vbCrLf &
                " First row of each distribution： number of columns (x-direction), number of rows (y-direction), " &
                "width in x-direction (µm), width in y-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            ' This section sits at y = csy. Per msg1_42, csy is reset to 0.0 when out of range,
            ' and per msg1_a01 the origin is the centre of the bottom surface, so the cut then
            ' passes through the centre in y.
            msg1_t09 = "n_xz.out：xz cross-sectional (y = csy) distribution of refractive indexes. " & vbCrLf &
                " First row of each distribution： number of columns (x-direction), number of rows (z-direction), " &
                "width in x-direction (µm), width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            ' The same applies to csx. Per msg1_41, an out-of-range csx is reset to 0.0, which
            ' moves this yz section to the centre in x.
            msg1_t10 = "n_yz.out：yz cross-sectional (x = csx) distribution of refractive indexes. " & vbCrLf &
                " First row of each distribution： number of columns (y-direction), number of rows (z-direction), " &
                "width in y-direction (µm), width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            ' k_xy.out stacks its blocks per boundary from -z upward, in the same order as the m_
            ' and n_ xy files.
            msg1_t13 = "k_xy.out：xy cross-sectional distribution of extinction coefficients. " &
                "The results for the boundary surfaces of each layer are added from -z side to +z side. " & vbCrLf &
                " First row of each distribution： number of columns (x-direction), number of rows (y-direction), " &
                "width in x-direction (µm), width in y-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            msg1_t14 = "k_xz.out：xz cross-sectional (y = csy) distribution of extinction coefficients. " & vbCrLf &
                " First row of each distribution： number of columns (x-direction), number of rows (z-direction), " &
                "width in x-direction (µm), width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            ' The k_ xz and yz texts, like the m_ and n_ ones, are the same for every tool. Only
            ' the 45 and 135 degree versions are chosen in the If above.
            msg1_t15 = "k_yz.out：yz cross-sectional (x = csx) distribution of extinction coefficients. " & vbCrLf &
                " First row of each distribution： number of columns (y-direction), number of rows (z-direction), " &
                "width in y-direction (µm), width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."

            ' This column list is the key to wsf.out shown in the help window, so its order has to
            ' follow the columns of that file. msg2_t18 repeats most of the same names for
            ' mnt.out.
            msg2_t00 = "wsf.dat：Calculation input data for wsf.exe."
            ' wsf.out begins with per-step bookkeeping (Step, Distance, Stability) and then lists
            ' light amounts. Stability is the factor that kstp=1 tests against nd1 or nd2 when
            ' deciding to stop.
            msg2_t01 = "wsf.out：Main calculation results. " &
                "Step (number of time steps), " &
                "Distance (propagation length), " &
                "Stability (stability factor), " &
                "Region_En (total light amount in analysis region), " &
                "Input_En (input light amount), " &
                "Outflow_B (light amount flowing out from analysis region), " &
                "B_-x to +z (light amount flowing out from each analysis boundary), " &
                "Absorbed_M01(light amount flowing in from all boundaries of designated material 01, i.e., absorbed light amount )," &
                "M01_ - x to +z (light amount flowing in from each boundary of designated material 01)"
            ' Total is the sum of the three values before it, for example 0.62 + 0.30 + 0.05 =
            ' 0.97 for Transmitted, Reflected and Absorbed.
            msg2_t02 = "wsf1.out : Extracted calculation results : " &
                "Transmitted (light amount flowing out from +z boundary surface of the analysis area), " &
                "Reflected (light amount flowing out from -z boundary surface), " &
                "Absorbed (absorbed light amount within the analysis area), " &
                "Total (sum of previous three), " &
                "Absorbed_M01(light amount flowing in from all boundaries of designated material 01, i.e., absorbed light amount )," &
                "M01_ - x to +z (light amount flowing in from each boundary of designated material 01)."
            ' Per msg2_g02, i_*_t.out is written every kskp steps, while i_xy.out holds time
            ' averages. The kl texts refer to both files.
            msg2_t03 = "i_xy_t.out：xy cross-sectional distributions of" &
                " light intensity (i.e., magnitude of Poynting vector)" &
                " at fixed intervals. The results for the light source position and the boundary surfaces designated" &
                " by kl are added from -z side to +z side at fixed intervals. " & vbCrLf &
                " First row of each distribution： number of columns (x-direction), number of rows (y-direction), " &
                "width in x-direction (µm), width in y-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            ' The time-interval files i_*_t.out are written every kskp steps (msg2_g02). This xz
            ' file is cut at y = csy, the same position as the time-averaged i_xz.out.
            msg2_t04 = "i_xz_t.out：xz cross-sectional (y=csy) distributions of" &
                " light intensity (i.e., magnitude of Poynting vector)" &
                " at fixed intervals. " & vbCrLf &
                " First row of each distribution： number of columns (x-direction), number of rows (z-direction), " &
                "width in x-direction (µm), width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            ' This is the yz counterpart of msg2_t04, cut at x = csx. Its first row lists
            ' y-direction columns instead of x-direction ones.
            msg2_t05 = "i_yz_t.out：yz cross-sectional (x=csx) distributions of" &
                " light intensity (i.e., magnitude of Poynting vector)" &
                " at fixed intervals. " & vbCrLf &
                " First row of each distribution： number of columns (y-direction), number of rows (z-direction), " &
                "width in y-direction (µm), width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            ' The ity legend for 0 to 3 is repeated in msg2_t06 to t10, msg3_t04 to t08, msg2_g10
            ' to g13 and msg3_g06 to g09. A change to what ity means has to be made in all of
            ' them.
            msg2_t06 = "i_xy.out：xy cross-sectional distributions of" &
                " time-averaged light intensity (ity=0 : magnitude of Poynting vector, " &
                "ity=1 : electric and magnetic field intensity, " &
                "ity=2 : electric field intensity, " &
                "ity=3 : magnetic field intensity)." &
                "The results for the boundary surfaces of each layer are added from -z side to +z side. " & vbCrLf &
                " First row of each distribution： number of columns (x-direction), number of rows (y-direction), " &
                "width in x-direction (µm), width in y-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            ' For i_xz.out the ity legend sits in the first sentence, before vbCrLf, so it appears
            ' above the layout paragraph in the help text.
            msg2_t07 = "i_xz.out：xz cross-sectional (y=csy) distributions of " &
                "time-averaged light intensity (ity=0 : magnitude of Poynting vector, " &
                "ity=1 : electric and magnetic field intensity, " &
                "ity=2 : electric field intensity, " &
                "ity=3 : magnetic field intensity)." & vbCrLf &
                " First row of each distribution：" &
                "number of columns (x-direction), number of rows (z-direction), width in x-direction (µm), " &
                "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            msg2_t08 = "i_yz.out：yz cross-sectional (x=csx) distributions of " &
                "time-averaged light intensity(ity=0 : magnitude of Poynting vector, " &
                "ity=1 : electric and magnetic field intensity, " &
                "ity=2 : electric field intensity, " &
                "ity=3 : magnetic field intensity)." & vbCrLf &
                " First row of each distribution：" &
                "number of columns (y-direction), number of rows (z-direction), width in y-direction (µm), " &
                "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            ' The Wsf rotated intensity texts are the same for every tool and carry no dx=dy note,
            ' unlike the Wsb i_z045.out text in msg4_t08.
            msg2_t09 = "i_z045.out：cross-sectional distribution with 45-degrees rotation around z-axis for time-averaged light intensity" &
                "(ity=0 : magnitude of Poynting vector, " &
                "ity=1 : electric and magnetic field intensity, " &
                "ity=2 : electric field intensity, " &
                "ity=3 : magnetic field intensity)." & vbCrLf &
                " First row of each distribution： number of columns (radius-direction), " &
                "number of rows (z-direction), width in r-direction (µm), " &
                "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            msg2_t10 = "i_z135.out：cross-sectional distribution with 135-degrees rotation around z-axis for time-averaged light intensity" &
                "(ity=0 : magnitude of Poynting vector, " &
                "ity=1 : electric and magnetic field intensity, " &
                "ity=2 : electric field intensity, " &
                "ity=3 : magnetic field intensity)." & vbCrLf &
                " First row of each distribution： number of columns (radius-direction), " &
                "number of rows (z-direction), width in r-direction (µm), " &
                "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            ' The absorption files have no ity variants. Each a_ text describes a single
            ' time-averaged quantity, with the same encoding as the intensity files.
            msg2_t11 = "a_xy.out：xy cross-sectional distributions of" &
                " time-averaged absorption. " &
                "The results for the boundary surfaces of each layer are added from -z side to +z side. " & vbCrLf &
                " First row of each distribution：" &
                "number of columns (x-direction), number of rows (y-direction), width in x-direction (µm), " &
                "width in y-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            msg2_t12 = "a_xz.out：xz cross-sectional (y=csy) distributions of" &
                " time-averaged absorption. " & vbCrLf &
                " First row of each distribution： " &
                "number of columns (x-direction), number of rows (z-direction), width in x-direction (µm), " &
                "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            msg2_t13 = "a_yz.out：yz cross-sectional (x=csx) distributions of" &
                " time-averaged absorption. " & vbCrLf &
                " First row of each distribution： " &
                "number of columns (y-direction), number of rows (z-direction), width in y-direction (µm), " &
                "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            ' The a_z files hold the rotated absorption sections. Their first row uses the same
            ' radius-by-z layout as the other rotated files.
            msg2_t14 = "a_z045.out：cross-sectional distribution with 45-degrees rotation around z-axis for time-averaged absorption.  " & vbCrLf &
                " First row of each distribution： number of columns (radius-direction), " &
                "number of rows (z-direction), width in r-direction (µm), " &
                "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            msg2_t15 = "a_z135.out：cross-sectional distribution with 135-degrees rotation around z-axis for time-averaged absorption. " & vbCrLf &
                " First row of each distribution： number of columns (radius-direction), " &
                "number of rows (z-direction), width in r-direction (µm), " &
                "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            ' This text ties i_far.out to CW oscillation (kpls=0). msg2_c02 states the same
            ' condition when it cancels far-field analysis.
            msg2_t16 = "i_far.out：Far-field intensity distributions (-z side and +z side in the order). " &
                "Output for CW oscillation (kpls=0). The image can be displayed by Wscnt."
            ' Both conditions are needed: kff>0 and kpls=0. nff (msg2_f01) sets how many angles
            ' one rotation holds.
            msg2_t17 = "360far.out : 360-degree far-field distributions. " &
                "Output for kff>0(Far-field checked) and CW oscillation (kpls=0). " &
                "The image can be displayed by pasting the result to Excel."
            ' mnt.out repeats most of the wsf.out columns but has no Step column and adds
            ' Amp_Source. Its images are shown in Wsmnt, while the distribution files use Wscnt.
            msg2_t18 = "mnt.out：Distance (propagation Length), " &
                "Stability (stability factor), " &
                "Amp_Source (ligt source amplitude), " &
                "Region_Energy (total light amount in analysis area), " &
                "Input_Energy (ligt amount flowing out from light source layer), " &
                "Outflow_B (light amount flowing out from analysis region), " &
                "B_-x to +z (light amount flowing out from each analysis boundary), " &
                "Absorbed_M01(light amount flowing in from all boundaries of designated material 01," &
                " i.e., absorbed light amount ), " &
                "Inflow M01_ - x to +z (light amount flowing in from each boundary of designated material 01). The Images can be displayed by Wsmnt."
            ' flow_t.out and flow_f.out are the pulse-only pair (kpls>0). msg2_sp01 and msg2_c03
            ' state the same condition.
            msg2_t19 = "flow_t.out : Propagation length vs. light amplitudes " &
                "at each 6 boundary surfaces for analysis region" &
                " and materials designated by ko=1. " &
                "Output in case of pulse oscillation (kpls>0) and spectrum box checked. The Images can be displayed by Wsmnt."
            ' As the Fourier transform of flow_t.out, this file exists only under the same
            ' conditions.
            msg2_t20 = "flow_f.out : Fourier-transform intensity of flow_t.out, " &
                "which shows frequency (wavelength) characteristics. " &
                "Output in case of pulse oscillation (kpls>0) and spectrum box checked. The Images can be displayed by Wsmnt."

            ' wsr.dat is the Wsr counterpart of wsf.dat and wsb.dat. The three tools each read
            ' their own input file.
            msg3_t00 = "wsr.dat：Calculation input data for wsr.exe."
            ' Unlike wsf.out, the Wsr main results have no Step, Distance or Stability columns.
            ' The text lists the amounts leaving through the ±z boundaries and flowing into
            ' material 01.
            msg3_t01 = "wsr.out：Main calculation results. " &
                "Transmitted (light amount flowing out from +z boundary surface of the analysis area), " &
                "Reflected (light amount flowing out from -z boundary surface), " &
                "Absorbed_M01(light amount flowing in from all boundaries of designated material 01, i.e., absorbed light amount )," &
                "M01_ - x to +z (light amount flowing in from each boundary of designated material 01)."
            ' wsr1.out lists the same four items as wsr.out, but names the per-boundary entries
            ' Inflow_M01_ here.
            msg3_t02 = "wsr1.out：Extracted calculation results : " &
                "Transmitted (light amount flowing out from +z boundary surface of the analysis area), " &
                "Reflected (light amount flowing out from -z boundary surface), " &
                "Absorbed_M01(light amount flowing in from all boundaries of designated material 01, i.e., absorbed light amount)," &
                "Inflow_M01_ - x to +z (light amount flowing in from each boundary of designated material 01)."
            ' The two "?" marks are the x and y orders, each running from -1 to +1. That gives 3 ×
            ' 3 = 9 reflective and 9 transmissive efficiencies.
            msg3_t03 = "wsr2.out：Extracted calculation results, " &
                "diffraction efficiencies for orders from -1st to +1st. " & vbCrLf &
                "R(? ，?) : Reflective diffraction efficiency (x-direction order, y-direction order), " &
                "T(? , ?) : Transmissive diffraction efficiency (x-direction order, y-direction order)."
            ' The Wsr i_xy.out legend matches the Wsf one but leaves out "time-averaged", in line
            ' with msg3_g06 to g09, which also define plain intensity distributions.
            msg3_t04 = "i_xy.out：xy cross-sectional distributions of" &
                " light intensity (ity=0 : magnitude of Poynting vector, " &
                "ity=1 : electric and magnetic field intensity, " &
                "ity=2 : electric field intensity, " &
                "ity=3 : magnetic field intensity)." & "The results for the boundary surfaces of each layer are added from -z side to +z side. " & vbCrLf &
                " First row of each distribution： number of columns (x-direction), number of rows (y-direction), " &
                "width in x-direction (µm), width in y-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            msg3_t05 = "i_xz.out：xz cross-sectional (y=csy) distributions of " &
                "light intensity (ity=0 : magnitude of Poynting vector, " &
                "ity=1 : electric and magnetic field intensity, " &
                "ity=2 : electric field intensity, " &
                "ity=3 : magnetic field intensity)." & vbCrLf &
                " First row of each distribution：" &
                "number of columns (x-direction), number of rows (z-direction), width in x-direction (µm), " &
                "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            msg3_t06 = "i_yz.out：yz cross-sectional (x=csx) distributions of " &
                "light intensity (ity=0 : magnitude of Poynting vector, " &
                "ity=1 : electric and magnetic field intensity, " &
                "ity=2 : electric field intensity, " &
                "ity=3 : magnetic field intensity)." & vbCrLf &
                " First row of each distribution：" &
                "number of columns (y-direction), number of rows (z-direction), width in y-direction (µm), " &
                "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            msg3_t07 = "i_z045.out：cross-sectional distribution with 45-degrees rotation around z-axis for light intensity " &
                "(ity=0 : magnitude of Poynting vector, " &
                "ity=1 : electric and magnetic field intensity, " &
                "ity=2 : electric field intensity, " &
                "ity=3 : magnetic field intensity)." & vbCrLf &
                " First row of each distribution： number of columns (radius-direction), " &
                "number of rows (z-direction), width in r-direction (µm), " &
                "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            msg3_t08 = "i_z135.out：cross-sectional distribution with 135-degrees rotation around z-axis for light intensity " &
                "(ity=0 : magnitude of Poynting vector, " &
                "ity=1 : electric and magnetic field intensity, " &
                "ity=2 : electric field intensity, " &
                "ity=3 : magnetic field intensity)." & vbCrLf &
                " First row of each distribution： number of columns (radius-direction), " &
                "number of rows (z-direction), width in r-direction (µm), " &
                "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            ' The Wsr absorption texts leave out "time-averaged" in the same way as its intensity
            ' texts.
            msg3_t09 = "a_xy.out：xy cross-sectional distributions of" &
                " absorption. " &
                "The results for the boundary surfaces of each layer are added from -z side to +z side. " & vbCrLf &
                " First row of each distribution： " &
                "number of columns (x-direction), number of rows (y-direction), width in x-direction (µm), " &
                "width in y-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            msg3_t10 = "a_xz.out：xz cross-sectional (y=csy) distributions of" &
                " absorption. " & vbCrLf &
                " First row of each distribution：" &
                "number of columns (x-direction), number of rows (z-direction), width in x-direction (µm), " &
                "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            msg3_t11 = "a_yz.out：yz cross-sectional (x=csx) distributions of" &
                " absorption. " & vbCrLf &
                " First row of each distribution：" &
                "number of columns (y-direction), number of rows (z-direction), width in y-direction (µm), " &
                "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            msg3_t12 = "a_z045.out：cross-sectional distribution with 45-degrees rotation around z-axis for absorption.  " & vbCrLf &
                " First row of each distribution： number of columns (radius-direction), " &
                "number of rows (z-direction), width in r-direction (µm), " &
                "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            msg3_t13 = "a_z135.out：cross-sectional distribution with 135-degrees rotation around z-axis for absorption. " & vbCrLf &
                " First row of each distribution： number of columns (radius-direction), " &
                "number of rows (z-direction), width in r-direction (µm), " &
                "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            ' Unlike msg2_t16 for Wsf, the Wsr far-field text states no kpls condition.
            msg3_t14 = "i_far.out：Far-field intensity distributions (-z side and +z side in the order). " &
                "The image can be displayed by Wscnt."
            ' eps.out appears only among the Wsr texts. Its results for all layers are stacked
            ' from -z to +z, like the xy files.
            msg3_t15 = "eps.out : Spatial harmonics distribution. " &
                "Calculated results for all layers are superimposed from -z side to +z side."

            msg4_t00 = "wsb.dat：Calculation input data for wsb.exe."
            ' Total covers the four values before it: Transmitted, Reflected, Absorbed and
            ' Scattered. Compens is the rate applied to keep that total consistent with energy
            ' conservation.
            msg4_t01 = "wsb.out：Main calculation results. Step (number of grid steps), " &
                "Layer (base layer number), " &
                "z (step position), " &
                "neff (effective refractive-index of propagating light), " &
                "pk/pk0 (inplane maximum of intensity ratio), " &
                "Transmitted (transmissive light amount), " &
                "Reflected (reflective light amount), " &
                "Absorbed (absorbed light amount), " &
                "Scattered (scattered light amount), " &
                "Total (sum of the previous four), " &
                "Compens (compensating rate for energy conservation), " &
                "Absorbed_M01(light amount flowing in from all boundaries of designated material 01, i.e., absorbed light amount ), " &
                "Inflow_M01_-x to +z (light amount flowing in from each boundary of designated material 01). "
            ' The Total in wsb1.out sums three items (Transmitted, Reflected and Absorbed), while
            ' the Total in wsb.out adds Scattered as a fourth. The M01 entries here pair inflow at
            ' -x and -z with outflow at +x and +z.
            msg4_t02 = "wsb1.out：Extracted calculation results. " &
                "Transmitted (light amount flowing out from +z boundary surface of the analysis area), " &
                "Reflected (light amount flowing out from -z boundary surface), " &
                "Absorbed (absorbed light amount of the analysis area), " &
                "Total (sum of the previous three), " &
                "Inflow_M01_-x (light amount flowing in from -x boundary of designated material 01). " &
                "Outlow_M01_+x (light amount flowing out from +x boundary of designated material 01). " &
                "Inflow_M01_-z (light amount flowing in from -z boundary of designated material 01). " &
                "Outlow_M01_+z (light amount flowing out from +z boundary of designated material 01)."
            ' For Wsb, intensity is defined only as electric field intensity. The forward and
            ' backward passes are summed at each boundary before the blocks are stacked, so this
            ' file has no separate blocks per path.
            msg4_t03 = "i_xy.out：xy cross-sectional distributions of " &
                "light intensity (i.e., electric field intensity)." &
                " The round-trip distributions are summed up at the boundary surfaces of each layer" &
                " and the results are added from -z side to +z side. " & vbCrLf &
                " First row of each distribution： number of columns (x-direction), number of rows (y-direction), " &
                "width in x-direction (µm), width in y-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            ' The ncy limits for the forward file (ncy>=3) and the backward file (ncy>=4) are
            ' stated only in these two texts, not in msg4_g01.
            msg4_t04 = "i_xy_f.out：xy cross-sectional distributions (ncy>=3) of " &
                "light intensity (i.e., electric field intensity) for forward-path." &
                " The distributions for forward-path light are summed up at the boundary surfaces of each layer" &
                " and the results are added from -z side to +z side. " & vbCrLf &
                " First row of each distribution： number of columns (x-direction), number of rows (y-direction), " &
                "width in x-direction (µm), width in y-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            ' With ncy = 3 only the forward file exists. The backward file needs ncy >= 4, so both
            ' appear only from ncy = 4 on.
            msg4_t05 = "i_xy_b.out：xy cross-sectional distributions (ncy>=4) of " &
                "light intensity (i.e., electric field intensity) for backward-path." &
                " The distributions for backward-path light are summed up at the boundary surfaces of each layer" &
                " and the results are added from -z side to +z side. " & vbCrLf &
                " First row of each distribution： number of columns (x-direction), number of rows (y-direction), " &
                "width in x-direction (µm), width in y-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            ' With ncy = 3 this file holds the forward, backward and 2nd forward sections followed
            ' by their sum, which makes four blocks in that order.
            msg4_t06 = "i_xz.out：xz cross-sectional (y=csy) distributions of " &
                "light intensity (i.e., electric field intensity)." &
                " The results for forward-path, backward-path, 2nd forward-path, ・・・," &
                " and the last sum total are superimposed. " & vbCrLf &
                " First row of each distribution：" &
                "number of columns (x-direction), number of rows (z-direction), width in x-direction (µm), " &
                "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            ' This is the yz counterpart of msg4_t06, cut at x = csx, with the same blocks per
            ' path followed by their sum.
            msg4_t07 = "i_yz.out：yz cross-sectional (x=csx) distributions of " &
                "light intensity (i.e., electric field intensity)." &
                " The results for forward-path, backward-path, 2nd forward-path, ・・・," &
                " and the last sum total are superimposed. " & vbCrLf &
                " First row of each distribution：" &
                "number of columns (y-direction), number of rows (z-direction), width in y-direction (µm), " &
                "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            ' Unlike the Wsf and Wsr rotated intensity texts, the Wsb ones carry the dx=dy note,
            ' which matches the target-interval dxy in the last branch.
            msg4_t08 = "i_z045.out：cross-sectional distributions of " &
                "light intensity (i.e., electric field intensity)" &
                " with 45-degrees (in case of dx=dy) rotation around z-axis." &
                " The results for forward-path, backward-path, 2nd-forward path, ・・・," &
                " and the last sum total are superimposed in this order. " & vbCrLf &
                " First row of each distribution：" &
                "number of columns (r-direction), number of rows (z-direction), width in r-direction (µm), " &
                "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            msg4_t09 = "i_z135.out：cross-sectional distributions of " &
                "light intensity (i.e., electric field intensity)" &
                " with 135-degrees (in case of dx=dy) rotation around z-axis." &
                " The results for forward-path, backward-path, 2nd-forward path, ・・・," &
                " and the last sum total are superimposed in this order. " & vbCrLf &
                " First row of each distribution：" &
                "number of columns (r-direction), number of rows (z-direction), width in r-direction (µm), " &
                "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            ' a_xy.out sums the round trip at each boundary, as i_xy.out does for Wsb, so it has
            ' no blocks per path.
            msg4_t10 = "a_xy.out：xy cross-sectional distributions of " &
                "absorption. " &
                "The round-trip distributions are summed up at the boundary surfaces of each layer" &
                " and the results are added from -z side to +z side. " & vbCrLf &
                " First row of each distribution： number of columns (x-direction), number of rows (y-direction), " &
                "width in x-direction (µm), width in y-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            ' Unlike a_xy.out, a_xz.out keeps one block per path and then the total. For example,
            ' ncy = 2 gives three blocks: forward, backward, then the sum.
            msg4_t11 = "a_xz.out：xz cross-sectional (y=csy) distributions of " &
                "absorption." &
                " The results for forward-path, backward-path, 2nd-forward path, ・・・," &
                " and the last sum total are superimposed in this order. " & vbCrLf &
                " First row of each distribution：" &
                "number of columns (x-direction), number of rows (z-direction), width in x-direction (µm), " &
                "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            msg4_t12 = "a_yz.out：yz cross-sectional (x=csx) distributions of " &
                "absorption." &
                " The results for forward-path, backward-path, 2nd-forward path, ・・・," &
                " and the last sum total are superimposed in this order. " & vbCrLf &
                " First row of each distribution：" &
                "number of columns (y-direction), number of rows (z-direction), width in y-direction (µm), " &
                "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            msg4_t13 = "a_z045.out：cross-sectional distributions of " &
                "absorption" &
                " with 45-degrees (in case of dx=dy) rotation around z-axis." &
                " The results for forward-path, backward-path, 2nd-forward path, ・・・," &
                " and the last sum total are superimposed in this order. " & vbCrLf &
                " First row of each distribution：" &
                "number of columns (r-direction), number of rows (z-direction), width in r-direction (µm), " &
                "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            msg4_t14 = "a_z135.out：cross-sectional distributions of " &
                "absorption" &
                " with 135-degrees (in case of dx=dy) rotation around z-axis." &
                " The results for forward-path, backward-path, 2nd-forward path, ・・・," &
                " and the last sum total are superimposed in this order. " & vbCrLf &
                " First row of each distribution：" &
                "number of columns (r-direction), number of rows (z-direction), width in r-direction (µm), " &
                "width in z-direction (µm), powers of 10 (= A), and change index to positive value (= B). " &
                "Below the second row : matrix distribution made up by positive integer elements (= C), " &
                "where the true matrix is expressed by elements of (C + B)∙10^A. The image can be displayed by Wscnt."
            ' Wsb writes the forward (+z) far field first and the backward (-z) one second. The
            ' Wsf and Wsr texts give -z first and +z second.
            msg4_t15 = "i_far.out：Far-field intensity distributions (forward side (+z) and backward side (-z) in the order). " &
                "The image can be displayed by Wscnt."

            ' wdx = 0 or wdy = 0 makes the run 2-dimensional. msg2_c04 and msg2_c05 describe how
            ' kdr is turned back to 0 in that case, so those texts belong with these two.
            msg1_a01 = "wdx : Analysis width in the x direction (µm). " &
                "wdx = 0 becomes a 2-dimensional problem. " &
                "The bottom surface center is the coordinate origin and the positional basis for a light-source and structures."
            ' As with wdx, wdy = 0 also limits excitation: msg2_c05 converts kdr=2 to kdr=0 when
            ' wdy is zero.
            msg1_a02 = "wdy : Analysis width in the y direction (µm). " &
                "wdy = 0 becomes a 2-dimensional problem. " &
                "The bottom surface center is the coordinate origin and the positional basis for a light-source and structures."
            ' stx and sty move the structures but not the source. A 0.5 µm stx puts the pattern
            ' centre at x = 0.5, while sx0 still places the source on its own.
            msg1_s01 = "stx : Shift length of overall-structure's center" &
                " in x-direction (µm). Not applicable for light-source position."
            msg1_s02 = "sty : Shift length of overall-structure's center" &
                " in y-direction (µm). Not applicable for light-source position."
            ' csx and csy are positions inside the analysis region. msg1_41 and msg1_42 report
            ' them being set to 0.0 when they exceed the range.
            msg1_s03 = "csx : Cross-sectional position of graphics in x-direction (µm)."
            msg1_s04 = "csy : Cross-sectional position of graphics in y-direction (µm)."
            ' The leading '-' marks a dispersive material, which Wsf then calculates as
            ' dispersive. msg2_c01 shows crn being reset when the structure includes such
            ' materials.
            msg1_m01 = "Internal : SiO2, Ag, Al, Au, Be, Cr, Cu, Ni, Pd, Pt, Ti, W have internal data of wavelength dispersion. " &
                "The label '-' at the beginning indicates the dispersive material, " &
                "and in the case of Wsf (FDTD), it is calculated as a dispersive material."
            ' The eight-character limit on material names is also stated in msg5_02, and both
            ' texts give the same number.
            msg1_m02 = "External : Wavelength dispersions with interpolation can be referd from material names " &
                "by setting an external data file (nk.dat), which is made up of a series of " &
                "a material name of eight or fewer consecutive characters, and " &
                "rows of wavelength, refractive index, and extinction coefficient."
            ' an, ak and ab let a material be given directly, without looking it up in the
            ' internal list or in nk.dat.
            msg1_m03 = "an : A refractive index can be directly set."
            msg1_m04 = "ak : An extinction coefficient can be directly set."
            ' The Abbe number takes part only when the check box beside it is set, as this text
            ' states.
            msg1_m05 = "ab : When the left box is checked, an abbe's number can be set."
            ' Because 0 is reserved for vacuum (n = 1.0), material line numbers start at 1. The
            ' same rule is repeated in msg1_f_1.
            msg1_b02 = "km : Material number defining the base layer. " &
                "The number refers to the line number in 'Material setting' or '0' means vacuum (n=1.0)."
            ' tk feeds the dz rule in msg1_a04. A worked example: tk = 0.9 µm with dz = 0.2 µm
            ' gives 4.5, which rounds up to 5 steps of 0.18 µm.
            msg1_b06 = "tk : Thickness of the base layer (µm)."
            ' kf links a base layer to a foreground structure line, in the same way that km links
            ' it to a material line.
            msg1_b08 = "kf : Number of the foreground structure referenced by the base layer."

            ' Foreground structures use the same km numbering as base layers, so reordering the
            ' material list affects both. msg1_c01 and msg1_43 deal with keeping those line
            ' numbers in step.
            msg1_f_1 = "km : Material number defining the foreground structure." &
                " The number refers to the line number in 'Material setting' or " &
                "'0' means vacuum (n=1.0)."
            msg1_f_2 = "kd=0 : Foreground structure using internal definition."
            ' kd=1 is the case that msg1_c05 and msg1_c10 refer to: the sub.dat number has to be
            ' designated, and its contents have to appear in the list.
            msg1_f_2a = "kd=1 : Foreground structure using external definition of sub.dat."
            ' kt Reverse inverts the pattern that kt selects. The restriction shapes have the same
            ' option in msg1_l00.
            msg1_ff00 = "kt Reverse：Whether the foreground pattern is reversed or not ?"
            ' With kt=0 no area is defined, so a foreground entry set to kt=0 adds no shape.
            msg1_f_3 = "kt=0 : No area of definition."
            ' A worked example for kt=1: px = 1.0 µm and wx = 0.4 µm give 0.4 µm rectangles
            ' repeating every 1.0 µm in x. Per msg1_f02, px = 0 gives a single isolated rectangle
            ' instead.
            msg1_ff01 = "kt=1 : Rectangular areas of width wx∙wy " &
                "centered on a square grid position of period px∙py."
            ' The xp ranges for kt=2 appear word for word in msg1_f08, msg1_ll02 and msg1_l08 as
            ' well, so all four have to change together.
            msg1_ff02 = "kt=2 : Elliptic shape of width wx∙wy " &
                "centered on a square grid position of period  px∙py, " &
                "where elliptic index xp=0.0 for ellipse, xp>0.0 for square, " &
                "xp=-2.0 to -1.0 for star, xp=-1.0 for diamond."
            ' kt=3 and kt=4 are the same hexagon, turned so that its vertices point up and down
            ' (kt=3) or left and right (kt=4).
            msg1_ff03 = "kt=3 : Hexagons shape (top/bottom vertex angles) of width wx∙wy " &
                "centered on a square grid position of period px∙py."
            msg1_ff04 = "kt=4 : Hexagon shape (left/right vertex angles) of width wx∙wy " &
                "centered on a square grid position of period px∙py."
            ' kt=5 gives a diamond directly. The kt=2 text reaches a diamond through xp=-1.0
            ' instead.
            msg1_ff05 = "kt=5 : Diamond shape of width wx∙wy " &
                "centered on a square grid position of period px∙py."
            ' kt=6 to kt=9 are one right triangle, with its diagonal placed in the first, second,
            ' third and fourth quadrant in turn.
            msg1_ff06 = "kt=6 : Right-angled triangular shape (diagonal first quadrant) of width wx∙wy " &
                "centered on a square grid position of period px∙py."
            msg1_ff07 = "kt=7 : Right-angled triangular shape (diagonal second quadrant) of width wx∙wy " &
                "centered on a square grid position of period px∙py."
            msg1_ff08 = "kt=8 : Right-angled triangular shape (diagonal third quadrant) of width wx∙wy " &
                "centered on a square grid position of period px∙py."
            msg1_ff09 = "kt=9 : Right-angled triangular shape (diagonal fourth quadrant) of width wx∙wy " &
                "centered on a square grid position of period px∙py."
            ' From kt=10 onward, xp is a duty ratio instead of the elliptic index (msg1_f08a), and
            ' xq is the grating offset. The restriction list below stops at kt=9.
            msg1_ff10 = "kt=10 : Linear lattice of period wx, angle wy, duty ratio xp, and grating offset xq" &
                " included in each square grid of period px∙py."
            ' kt=11 uses wx and wy as two periods, one per axis, which gives concentric ellipses.
            ' kt=10 reads wy as an angle instead.
            msg1_ff11 = "kt=11 : Concentrically elliptic lattice of period wx∙wy, duty ratio xp, and grating offset xq" &
                " included in each square px∙py."
            ' The duty ratio xp applies to every lattice from kt=10 to kt=17, per msg1_f08a.
            msg1_ff12 = "kt=12 : Concentrically dodecagonal lattice of period wx∙wy, " &
                "duty ratio xp, and grating offset xq included in each square grid of period px∙py."
            ' kt=13, 15 and 17 rotate the kt=12, 14 and 16 lattices by half the angle between
            ' adjacent corners. That is 360/12 = 30 halved to 15 degrees, 360/18 = 20 halved to 10
            ' degrees, and 360/6 = 60 halved to 30 degrees.
            msg1_ff13 = "kt=13 : 15-degrees-rotated lattice for kt=12."
            msg1_ff14 = "kt=14 : Concentrically 18-corner polygonal lattice of period wx∙wy, " &
                "duty ratio xp, and grating offset xq included in each square grid of period px∙py."
            msg1_ff15 = "kt=15 : 10-degrees-rotated lattice for kt=14."
            msg1_ff16 = "kt=16 : Concentrically hexagonal lattice of period wx∙wy, " &
                "duty ratio xp, and grating offset xq included in each square grid of period px∙py."
            msg1_ff17 = "kt=17 : 30-degrees-rotated lattice for kt=16."
            ' kr links a foreground line to a restriction line, in the same way that kf links a
            ' base layer to a foreground line.
            msg1_f00 = "kr : Number of the restriction shape referenced by the foreground structure."
            ' ps turns every structure about the centre of the region, not about each structure's
            ' own centre.
            msg1_f01 = "ps : Rotation angle of all structures around the region center (deg)."
            ' px = 0 makes the pattern isolated in x. Any positive px repeats it with that period.
            msg1_f02 = "px : Structure period in x-direction (µm). " &
                "When px=0, it becomes an isolated pattern."
            msg1_f03 = "py : Structure period in y-direction (µm). " &
                "When py=0, it becomes an isolated pattern."
            ' wx and wy are the two widths of each kt shape, such as the rectangle of kt=1 or the
            ' ellipse of kt=2.
            msg1_f04 = "wx : Structure width in y-direction (µm)."
            msg1_f05 = "wy : Structure width in y-direction (µm)."
            ' sx and sy move one structure, on top of the overall shift stx and sty applied to the
            ' whole structure.
            msg1_f06 = "sx : Shift length of the structure center in x-direction (µm)."
            msg1_f07 = "sy : Shift length of the structure center in y-direction (µm)."
            ' A worked example of the ranges: xp = 0.5 falls under xp>0.0 and gives the
            ' square-like shape, while xp = -1.5 lies between -2.0 and -1.0 and gives a star.
            msg1_f08 = "xp : Elliptic exponent index for kt=2. " &
                "xp=0.0 for ellipse, xp>0.0 for square, xp=-2.0 to -1.0 for star, xp=-1.0 for diamond."
            ' The same xp field changes meaning at kt = 10. Below that it is the elliptic index,
            ' and from kt=10 on it is the duty ratio.
            msg1_f08a = "xp : Lattice duty ratio for kt>=10."
            ' xq applies only to the lattice types from kt=10 on, which are the only kt texts that
            ' mention a grating offset.
            msg1_f09 = "xq : Grating offset of lattice."

            ' The restriction shapes mirror the foreground ones, with the same kd choice between
            ' an internal definition and sub.dat.
            msg1_l01a = "kd=0 : Restriction shape using internal definition."
            msg1_l01b = "kd=1 : Restriction shape using external definition of sub.dat."
            msg1_l00 = "kt Reverse：Whether the restriction pattern is reversed or not?"
            ' kt=0 here means that no restriction area is applied.
            msg1_ll00 = "kt=0 : No area of restriction."
            ' The restriction kt values stop at 9. The lattice types kt=10 to 17 are listed only
            ' for foreground structures.
            msg1_ll01 = "kt=1 : Restricted by rectangular areas of width wx∙wy " &
                "centered on a square grid position of period px∙py."
            msg1_ll02 = "kt=2 : Restricted by elliptic shape of width wx∙wy " &
                "centered on a square grid position of period px∙py, " &
                "where elliptic index xp=0.0 for ellipse, xp>0.0 for square, xp=-2.0 to -1.0 for star, xp=-1.0 for diamond."
            msg1_ll03 = "kt=3 : Restricted by hexagons shape (top/bottom vertex angles) of width wx∙wy " &
                "centered on a square grid position of period px∙py."
            msg1_ll04 = "kt=4 : Restricted by hexagon shape (left/right vertex angles) of width wx∙wy " &
                "centered on a square grid position of period px∙py."
            msg1_ll05 = "kt=5 : Restricted by diamond shape of width wx∙wy " &
                "centered on a square grid position of period px∙py."
            ' The four restricting triangles follow the same quadrant order as msg1_ff06 to ff09.
            msg1_ll06 = "kt=6 : Restricted by a right-angled triangular shape (diagonal first quadrant) of width wx∙wy " &
                "centered on a square grid position of period px∙py."
            msg1_ll07 = "kt=7 : Restricted by a right-angled triangular shape (diagonal second quadrant) of width wx∙wy " &
                "centered on a square grid position of period px∙py."
            msg1_ll08 = "kt=8 : Restricted by a right-angled triangular shape (diagonal third quadrant) of width wx∙wy " &
                "centered on a square grid position of period px∙py."
            msg1_ll09 = "kt=9 : Restricted by a right-angled triangular shape (diagonal fourth quadrant) of width wx∙wy " &
                "centered on a square grid position of period px∙py."
            ' Restriction shapes have their own ps, px, py, widths and shifts, separate from those
            ' of the foreground structure.
            msg1_l01 = "ps : Rotation angle of all shapes around the region center (deg)."
            ' px = 0 isolates the restriction shape in x, the same rule that msg1_f02 gives for
            ' structures.
            msg1_l02 = "px : Shape period in x-direction (µm). " &
                "When px=0, it becomes an isolated pattern."
            msg1_l03 = "py : Shape period in y-direction (µm). " &
                "When py=0, it becomes an isolated pattern."
            msg1_l04 = "wx : Shape width in y-direction (µm)."
            msg1_l05 = "wy : Shape width in y-direction (µm)."
            msg1_l06 = "sx : Shift length of the shape center in x-direction (µm)."
            msg1_l07 = "sy : Shift length of the shape center in y-direction (µm)."
            ' Restrictions have no lattice types, so the elliptic-index meaning is the only xp
            ' text given for them.
            msg1_l08 = "xp : Elliptic exponent index for kt=2. " &
                "xp=0.0 for ellipse, xp>0.0 for square, xp=-2.0 to -1.0 for star, xp=-1.0 for diamond."

            ' dnt is the upper bound in both kstp modes. With kstp=1 the stop rule can only end
            ' the run earlier.
            msg2_g00 = "kstp=0 : Calculations continue until the determined propagation distance dnt."
            ' For pulses the stop test compares against 10^nd2. For example, nd2 = -4 means the
            ' minimum stability factor must fall below 0.0001. In either mode, dnt still ends the
            ' run if it is reached first.
            msg2_g01 = "kstp=1：In case of CW-oscilation (kpls=0), calculations are fixed when frequent number of the stability factor crossing over zero-line is" &
                " over nd1.In case of Pulse-oscilation (kpls<>0), calculations are fixed when minimum value of the stability factor becomes less than 10^nd2." &
                " However, diffinition in dnt takes priority if its achievment is earlier."
            ' kskp has a stated lower limit of 5.
            msg2_g02 = "kskp : Graphic period of output to intensity distribution i_*_t.out. " &
                "The larger the number, the faster the calculations, but the coarser the single frame advances. kskp>=5."
            ' lp trades speed against reflection: more PML layers make the calculation slower and
            ' reflect less from the boundaries.
            msg2_g03 = "lp : Number of layers of absorbing boundary PML. " &
                "The smaller the number, the faster the calculations, the larger the reflection from the boundaries."
            ' The x and y boundaries each have their own clp=0/clp=1 pair, so x can use PML while
            ' y is periodic.
            msg2_g04 = "clp=0 : Boundary condition of x-surfaces is PML (Perfectly Matched Condition)."
            msg2_g04a = "clp=1 : Boundary condition of x-surfaces is PBC (Periodic Boundary Condition)."
            msg2_g05 = "clp=0 : Boundary condition of y-surfaces is PML (Perfectly Matched Condition)."
            msg2_g05a = "clp=1 : Boundary condition of y-surfaces is PBC (Periodic Boundary Condition)."
            ' The 0.90 given here for dispersive materials is the same value that msg2_c01 and
            ' msg2_c09 say crn is reset to, so the three texts have to agree.
            msg2_g06 = "crn : Courant index,i.e., time ratio to Courant condition value. " &
                "Normally about 0.99, but smaller (about 0.9) for dispersed materials to suppress divergence in calculations."
            ' kfl decides only whether the PML is drawn. It is separate from clp, which decides
            ' the boundary type.
            msg2_g07 = "kfl=0 : Drawn without PML."
            msg2_g08 = "kfl=1 : Drawn with PML."
            ' A worked example: kot = 1 allows elements of up to 6 digits, and kot = 3 up to 8.
            ' The same rule is repeated in msg3_g05 and msg4_g04.
            msg2_g09 = "kot : Intensity or absorption distributions are represented " &
                "with elements up to (kot+5) digits."
            ' msg2_g10 to g13 give one sentence for each ity value, covering the same four choices
            ' as the legends in the file texts.
            msg2_g10 = "ity=0：Intensity for time-averaged distributions is defined as a magnitude of Poynting vector."
            msg2_g11 = "ity=1：Intensity for time-averaged distributions is defined as an electric and magnetic filed intensity."
            msg2_g12 = "ity=2：Intensity for time-averaged distributions is defined as an electric field intensity"
            msg2_g13 = "ity=3：Intensity for time-averaged distributions is defined as a magnetic field intensity."
            ' kpls=0 is the case in which the far-field files are produced (msg2_t16, msg2_t17).
            ' Under kstp=1 it is also the case in which nd1, not nd2, ends the run.
            msg2_e00 = "kpls=0 : Continuous wave CW whose evelope increases along a cosine curve before tw, " &
                "peaks at tw, and becomes constant after tw. " &
                "It's suitable for light amount analysis after stable oscillation."
            ' For example, tw = 4 µm gives a full width of 2 µm at 1/e of the peak, with the peak
            ' at 4 µm of propagation distance.
            msg2_e01 = "kpls=1 : Gauss-pulse which peaks at tw and makes full width of tw/2 at 1/e maxmum."
            ' For kpls=2 the full width at half maximum equals tw itself. This is twice the 1/e
            ' width that kpls=1 gives for the same tw.
            msg2_e02 = "kpls=2 : Sin^2-pulse which peaks at tw and makes full width of tw at half maxmum."
            ' A worked example: with tw = 2 µm the two peaks of the Sin^3 pulse fall at 0.5∙2 = 1
            ' µm and 1.5∙2 = 3 µm.
            msg2_e03 = "kpls=3 : Sin^3-pulse which peaks at 0.5∙tw and 1.5∙tw."
            ' A worked example of the stated width: tw = 4 µm gives 4∙√3/√8 ≈ 4 × 0.612 ≈ 2.45 µm.
            msg2_e04 = "kpls=4： 3-times differential Gauss pulse which is centered at tw and makes full width of tw√3/√8."
            ' kpls=5 uses the same width rule as kpls=1: tw = 6 µm gives a full width of 3 µm at
            ' 1/e, with the peak at 6 µm.
            msg2_e05 = "kpls=5： Sin-modulated wave along a Gaussian envelope which peaks at tw and makes full width of tw/2 at 1/e maximum."
            ' tw is measured in µm of propagation distance, the same unit as dnt, rather than in
            ' time units.
            msg2_e06 = "tw : Peak time distance or pulse width (um, converted by propagation distance)."
            ' kdip=0 radiates in one direction, while kdip=1 and kdip=2 radiate in two. Those two
            ' differ in which field oscillates.
            msg2_e07a = "kdip=0 : EH-oscillated light is radiated in single direction."
            msg2_e07b = "kdip=1 : E-oscillated light is radiated in dual direction."
            msg2_e07c = "kdip=2 : H-cscillated light is radiated in dual direction."
            ' The a, b and c variants of th, fi and gm below correspond by plane to kdr=0, 1 and
            ' 2: xy with the z-axis, yz with the x-axis, and xz with the y-axis.
            msg2_e08a = "kdr=0 : Light is exitated on xy plane perpendicular to z-axis."
            ' With kdr=1, wx0 and kpx describe spread along z instead of x, per msg2_i05 and
            ' msg2_i11.
            msg2_e08b = "kdr=1 : Light is exitated on yz plane perpendicular to x-axis."
            ' With kdr=2 the same swap applies to wy0 and kpy, which then describe spread along z.
            msg2_e08c = "kdr=2 : Light is exitated on xz plane perpendicular to y-axis."
            ' dnt is the upper limit on distance in both kstp modes. tw and the pulse widths use
            ' the same unit of µm of propagation.
            msg2_e09 = "dnt : Propagation distance (µm, in vacuum), which equals step numbers by time step."
            ' nd1 counts zero crossings of the stability factor, so a larger nd1 lets a CW run
            ' settle for longer before kstp=1 stops it.
            msg2_e09a = "nd1：In case of CW-oscilation (kpls=0), number of " &
                "the stability factor crossing over zero-line with light propagation."
            ' nd2 is an exponent. For example, nd2 = -3 stops a pulse run once the minimum
            ' stability factor falls below 10^-3 = 0.001.
            msg2_e09b = "nd2：In case of Pulse-oscilation (kpls≠0), 10^nd2 is " &
                "the minimum value of the stability factor approaching to zero with light propagation."
            ' Lam sets the quarter-wavelength grid limit. For example, Lam = 0.8 µm means dxy and
            ' dz below 0.2 µm.
            msg2_i01 = "Lam : Wavelength (µm)."
            ' A layer number of 0 falls back to the bottom or top surface by the sign of cos(th).
            ' A worked example: th = 30 degrees gives cos(th) ≈ 0.87 ≥ 0, so the source sits at
            ' the bottom surface.
            msg2_i02 = "Layer number of light-source position. Light-source is set at the center" &
                " of the layer designated by kl=1. " &
                "If this number is 0, source position becomes the bottom surface for cos(th)>=0, " &
                "or the top surface for cos(th)<0. " &
                "Time-averaged intensity distributions at the source position or boundary surfaces for each layer are output to " &
                "i_xy.out from -z side to +z side. Intensity distributions at the source position are also output to " &
                "i_xy_t.out at time intervals."
            ' The a, b and c forms of th measure the angle from the axis normal to the excitation
            ' plane: z for kdr=0, x for kdr=1 and y for kdr=2.
            msg2_i02a = "th : Azimuth angle of incident light with z-axis (deg)."
            msg2_i02b = "th : Azimuth angle of incident light with x-axis (deg)."
            msg2_i02c = "th : Azimuth angle of incident light with y-axis (deg)."
            msg2_i03a = "fi : Argument angle of incident light with x-axis in xy-plane (deg)."
            msg2_i03b = "fi : Argument angle of incident light with y-axis in yz plain (deg)."
            msg2_i03c = "fi : Argument angle of incident light with x-axis in xz-plain (deg)."
            ' gm gives polarisation as the angle of the electric vector. With kdr=0, gm = 90
            ' degrees from the x-axis in the xy-plane points it along y.
            msg2_i04a = "gm : Polarizing angel of light-source that the electric vector makes with x-axis" &
                " in xy-plane (deg)."
            msg2_i04b = "gm : Polarizing angel of light-source that the electric vector makes with y-axis" &
                " in yz-plane (deg)."
            msg2_i04c = "gm : Polarizing angel of light-source that the electric vector makes with x-axis" &
                " in xz-plane (deg)."
            ' wx0 and xrm together set the x profile. For example, xrm = 0 with wx0 = 4 µm gives a
            ' full width at half maximum of 4/2 = 2 µm.
            msg2_i05 = "wx0 : Light-source spread in x-direction (µm). When kdr=1, spread in z-direction (µm)."
            msg2_i06 = "wy0 : Light-source spread in y-direction (µm). When kdr=2, spread in z-direction (µm)."
            ' xrm sets the rim level of a truncated cosine profile. For example, xrm = 0.5 keeps
            ' 50 % of the centre intensity at the edge. msg2_c07 states that xrm > 0 requires kpx
            ' = 0.
            msg2_i07 = "xrm=1 : Uniform intensity in x-direction. " &
                "xrm=0 : cos-intensity distribution. Full width at half maximum = wx0/2. " &
                "xrm=0～1 : Rim intensity ratio of truncated cos-distribution."
            ' yrm follows the same rule as xrm, with wy0 in place of wx0.
            msg2_i08 = "yrm=1 : Uniform intensity in y-direction. " &
                "yrm=0 : cos-intensity distribution. Full width at half maximum = wy0/2. " &
                "yrm=0～1 : Rim intensity ratio of truncated cos-distribution."
            ' sx0 and sy0 move only the source. By contrast, stx and sty move the structures and
            ' not the source, per msg1_s01.
            msg2_i09 = "sx0 : Shift length of light-source center in x-direction (µm)."
            msg2_i10 = "sy0 : Shift length of light-source center in y-direction (µm)."
            msg2_i11 = "kpx：Curvature type of light-source spread in x-direction. When kdr=1, spread in z-direction."
            ' kpy is limited by yrm in the same way, as msg2_c08 states, so a curved spread in y
            ' needs yrm = 0.
            msg2_i12 = "kpy：Curvature type of light-source spread in y-direction. When kdr=2, spread in z-direction."
            ' lx, ly and lz size the scattering field in grid counts, not µm. msg2_c06 limits
            ' scattering analysis to kdr=0.
            msg2_sc01 = "lx : Grid number of scattering field in x-direction."
            msg2_sc02 = "ly : Grid number of scattering field in y-direction."
            msg2_sc03 = "lz : Grid number of scattering field in z-direction."
            ' nff divides one full rotation. For example, nff = 36 gives a far-field angle every
            ' 360/36 = 10 degrees in 360far.out.
            msg2_f01 = "nff : Number (pertition number per single rotation) " &
                "of azimuth angles in the far-field. " &
                "Calculated results are output to 360far.out."
            ' thf sets where the angles start. With nff = 8, one rotation is split into 360/8 =
            ' 45-degree steps.
            msg2_f02 = "thf : Starting azimuth angle in the far-field (deg)."
            msg2_f03 = "fif : Argument angle in the far-field (deg)."
            ' nrm divides the spectrum between rm1 and rm2. For kpls=0, msg2_c03 cancels the
            ' spectrum analysis.
            msg2_sp01 = "nrm : Division number of frequency spectrum. " &
                "Conducted only for kpls≠0 (pulse-oscillation). " &
                "Calculated results of time/frequency-domain at each boundary " &
                "surfaces for analysis region and materials designated by ko=1 are " &
                "output to flow_t.out and flow_f.out, respectively. " &
                "Boundaries are six surfaces of +z, -z, +x, -x, +y, and -y."
            ' rm1 and rm2 bound the spectrum range in µm, the same unit as Lam.
            msg2_sp02 = "rm1 : Minimum wavelength in spectrum analysis (µm)."
            msg2_sp03 = "rm2 : Maximum wavelength in spectrum analysis (µm)."

            ' A worked example of the parity rule: if the odd harmonics number given by |hm| is 9,
            ' hm > 0 keeps 9, while hm < 0 gives 9 - 1 = 8.
            msg3_g01 = "hm : Harmonics number ratio defining harmonics number. Normally set to 4.0 to 7.0. " &
                "The larger the absolute value, the more accurate, but the greater the computational load. " &
                "hm>0 : Harmonics number becomes an odd value. " &
                "hm<0 : Harmonics number becomes an even value (i.e., cited odd value -1). " &
                "In the case of including materials in the structure, calculation result for an odd value becomes more precise " &
                "than that for an even value."
            ' trc only applies when both wdx and wdy are nonzero, because wdx = 0 or wdy = 0 makes
            ' the problem 2-dimensional. trc = 0 turns truncation off.
            msg3_g02 = "trc : Truncation factor (≧0). It works only for 3-D problems, and normally set to 1.0 to 3.0. " &
                "If trc=0, it is treated as no truncation. The smaller the value, the more accurate, but the greater the computational load."
            ' wb = 0 means a periodic boundary for Wsr, but per msg4_g02 it means no absorbing
            ' boundary for Wsb. The same name has a different zero case in the two tools.
            msg3_g03 = "wb : Absorbing boundary width (µm). wb=0 becomes a periodic boundary condition. " &
                "The larger the value, the more non-reflective boundaries, but the greater the computational load."
            ' For Wsr, kfl draws the absorbing boundaries set by wb rather than a PML.
            msg3_g04 = "kfl=0 : Drawn without absorbing  boundaries."
            msg3_g04a = "kfl=1 : Drawn with absorbing boundaries."
            ' This is the same (kot+5)-digit rule as for Wsf and Wsb. For example, kot = 2 allows
            ' up to 7 digits.
            msg3_g05 = "kot : Intensity or absorption distributions are represented " &
                "with elements up to (kot+5) digits."
            ' The Wsr ity texts leave out "time-averaged", which matches its i_xy.out legend in
            ' msg3_t04.
            msg3_g06 = "ity=0：Intensity distributions are defined as a magnitude of Poynting vector."
            msg3_g07 = "ity=1：Intensity distributions are defined as an electric and magnetic filed intensity."
            msg3_g08 = "ity=2：Intensity distributions are defined as an electric field intensity"
            msg3_g09 = "ity=3：Intensity distributions are defined as a magnetic field intensity."
            ' Wsr places the kl=1 source at the lower surface of the layer. Per msg2_i02, Wsf
            ' places it at the layer centre.
            msg3_i00 = "Layer number of light-source position. Light-source is set at the lower surface" &
                " (z=zs) of the layer designated by kl=1. " &
                "If this number is 0, source position becomes the bottom surface for cos(th)>=0, " &
                "or the top surface for cos(th)<0. " &
                "Intensity distributions at boundary surfaces for each layer are output to " &
                "i_xy.out from -z side to +z side."
            msg3_i01 = "Lam : Wavelength (µm)."
            ' Wsr has only the kdr=0 forms of th, fi and gm, with no b or c variants.
            msg3_i02 = "th : Azimuth angle of incident light with z-axis (deg)."
            msg3_i03 = "fi : Argument angle of incident light with x-axis in xy-plane (deg)."
            msg3_i04 = "gm : Polarizing angel of light-source that the electric vector makes" &
                " with x-axis in xy-plane(deg)."
            ' Here wx0 is twice the full width at half maximum, so wx0 = 2 µm means a 1 µm FWHM.
            ' This matches the FWHM = wx0/2 given for the Wsf and Wsb sources with xrm = 0.
            msg3_i05 = "wx0 : Light-source spread in x-direction (µm). Twice the full width at half maximum. " &
                "wx0=0.0 : Minimum x-width."
            ' wy0 = 0.0 gives the minimum y-width, not an absent source, per this text.
            msg3_i06 = "wy0 : Light-source spread in y-direction (µm). Twice the full width at half maximum. " &
                "wy0=0.0 : Minimum y-width."
            ' sx0 and sy0 shift the Wsr source in the same way as msg2_i09 and msg2_i10 do for
            ' Wsf.
            msg3_i07 = "sx0 : Shift length of light-source center in x-direction (µm)."
            msg3_i08 = "sy0 : Shift length of light-source center in y-direction (µm)."

            ' With ncy = 4 the paths are forward, backward, 2nd forward and 2nd backward, followed
            ' by the overall distribution. Per msg4_g06 to msg4_g09, ity = 0 adds intensities
            ' while ity > 0 adds complex amplitudes before squaring. Only ity > 0 therefore
            ' carries interference between paths.
            msg4_g01 = "ncy : Number of propagation paths. ncy=1 : Forward. ncy=2 : Forward + backward. " &
                "ncy>2 : Forward + backward + 2nd forward, etc. " &
                "In case of ity=0,intensity distributions are output according to each path, and that for overall paths is added on to " &
                "the end. Overlaping of light is treated as sum of intensity distributions." &
                "In case of ity>0, accumulated intensity distributions are output separately for forward or backward path, " &
                "and the distribution for overall paths is added on to the end. " &
                "Overlaping of light is treated as the square of the sum of complex amplitude distributions for an electric or/and magnetic field. "
            msg4_g02 = "wb : Absorbing boundary width (µm). wb=0 becomes no absorbing boundaries. " &
                "The larger the value, the more non-reflective boundaries, but the greater the computational load."
            msg4_g03 = "kfl=0 : Drawn without absorbing boundaries."
            msg4_g03a = "kfl=1 : Drawn with absorbing boundaries."
            ' This kot rule is shared with msg2_g09 and msg3_g05. The same change has to be made
            ' in all three.
            msg4_g04 = "kot : Intensity or absorption distributions are represented " &
                "with elements up to (kot+5) digits."
            ' A worked example: ms = 2 keeps 1/2^2 = 1/4 of the drawing points in each of x and y,
            ' so 400 points become 100.
            msg4_g05 = "ms : Compression coefficient for graphics. Drawing point number " &
                "in x/y directions is compressed to 1/2^ms."
            ' ity=1, 2 and 3 differ only in which field's complex amplitudes are summed before
            ' squaring: both fields, the electric field only, or the magnetic field only.
            msg4_g06 = "ity=0：For a round-trip calculation, intensity distributions are defined by incoherent light." &
                "The interference between forward and  backward light is neglected and overlapped light is treated as intensity sum of them."
            msg4_g07 = "ity=1：For a round-trip calculation, intensity distributions are defined as the square of the sum " &
                "of complex amplitude distributions for an electric and magnetic field."
            msg4_g08 = "ity=2：For a round-trip calculation, intensity distributions are defined as the square of the sum " &
                "of complex amplitude distributions for an electric field."
            msg4_g09 = "ity=3：For a round-trip calculation, intensity distributions are defined as the square of the sum " &
                "of complex amplitude distributions for a magnetic field."
            msg4_i01 = "Lam : Wavelength (µm)."
            msg4_i02 = "th : Azimuth angle of incident light with z-axis (deg)."
            msg4_i03 = "fi : Argument angle of incident light with x-axis in xy-plane (deg)."
            ' kps chooses the polarisation by direction, while Wsf and Wsr set it through the
            ' angle gm.
            msg4_i04 = "kps=0 : Random polarization."
            msg4_i04a = "kps=1 : x-directional polarization."
            msg4_i04b = "kps=2 : y-directional polarization."
            ' 45 and 135 degrees are the two diagonals between the x and y directions.
            msg4_i04c = "kps=3 : 45-degree directional polarization."
            msg4_i04d = "kps=4 : 135-degree directional polarization."
            msg4_i05 = "wx0 : Light-source spread in x-direction (µm)."
            msg4_i06 = "wy0 : Light-source spread in y-direction (µm)."
            ' This is the same rule as msg2_i07. For example, xrm = 0 with wx0 = 3 µm gives a full
            ' width at half maximum of 1.5 µm.
            msg4_i07 = "xrm=0～1 : rim intensity ratio of cos-distribution in x-direction. " &
                "xrm=1 : Uniform intensity. xrm=0 : cos-intensity distribution. " &
                "Full width at half maximum = wx0/2."
            msg4_i08 = "yrm=0～1 : rim intensity ratio of cos-distribution in y-direction. " &
                "yrm=1 : Uniform intensity. yrm=0 : cos-intensity distribution. " &
                "Full width at half maximum = wy0/2."
            msg4_i09 = "sx0 : Shift length of light-source center in x-direction (µm)."
            msg4_i10 = "sy0 :Shift length of light-source center in y-direction (µm)."
            ' dfc moves the focus along z. For example, dfc = 0.5 µm moves the focal point 0.5 µm
            ' toward +z.
            msg4_i11 = "dfc : Defocus aberration of light-source (µm). " &
                "If dfc>0, the focal point shifts to the +z side."
            ' kap chooses the outline of the source aperture: a rectangle for 0 and an ellipse for
            ' 1.
            msg4_i12 = "kap=0 : Apperture shape of light-source is rectangular."
            msg4_i12a = "kap=1 : Apperture shape of light-source is elliptic."

            ' These dx, dy and dz are AFM sampling steps, described again in msg6_05 and msg6_06.
            ' They are separate from the simulation grid dxy and dz.
            msg6_s01 = "dx,dy : Measurement interval of AFM in x and y directions."
            msg6_s02 = "dz : Dividing interval of AFM in z direction."

            ' The check and error texts from here on are only assigned in this method; none of
            ' them is shown here.
            msg1_c01 = "In the following settings, correspondence of the material number may be changed. Do you carry it out？"
            ' The check codes M, F and R go with the material, foreground and restriction settings
            ' named in msg1_c12, c14 and c15.
            msg1_c02 = "Check code 'M' exists. Check the data."
            msg1_c03 = "Check code 'F' exists. Check the data."
            msg1_c04 = "Check code 'R' exists. Check the data."
            ' msg1_c05 and c06 ask for a sub.dat or nk.dat number before that file's contents can
            ' be used.
            msg1_c05 = "Designate the number of sub.dat."
            msg1_c06 = "Designate the number of nk.dat."
            msg1_c07 = "Can't find the file."
            msg1_c08 = "Format error. Check the data."
            ' msg1_c09 and c10 send the user to the nk.dat and Sub.dat buttons when a referenced
            ' entry cannot be found.
            msg1_c09 = "Can't find material data. Click the button of 'nk.dat' and check the data."
            msg1_c10 = "Contents of Sub.dat are not displayed in the list. Click the button of 'Sub.dat' and check the data."
            ' msg1_c12 to c15 name the four setting lists in the same order as the M, B, F and L
            ' list boxes.
            msg1_c11 = "Structure setting remains undefined."
            msg1_c12 = "Data format is incorrect in Material setting."
            msg1_c13 = "Data format is incorrect in Base layer setting."
            msg1_c14 = "Data format is incorrect in Foreground setting."
            msg1_c15 = "Data format is incorrect in Restriction setting."
            ' msg1_c16 sends the user back to the Transfer button, whose tooltip text is msg1_05.
            msg1_c16 = "Data format is incorrect. Try again by clicking Transfer button and selecting another file."
            msg1_c17 = "File size is over 655710878 characters. Reading the file is limited upto 2000 lines."

            ' The reset value 0.90 appears only as words in this text and in msg2_c09.
            msg2_c01 = "It is better to set 'crn' to the value less than 0.90, because the structures include dispersive materials. " &
                "'crn' is reset to 0.90."
            ' msg2_c02 and msg2_c03 are opposite kpls checks: far-field analysis needs kpls=0, and
            ' spectrum analysis needs kpls≠0.
            msg2_c02 = "Far-field analysis iscanceled. This calculation is available only for CW-oscillation (kpls=0)."
            msg2_c03 = "Frequency spectrum analysis is canceled. This calculation is available only for Pulse-oscillation (kpls≠0)."
            ' msg2_c04 and msg2_c05 turn kdr back to 0 when the plane it selects would need an
            ' axis whose width is zero.
            msg2_c04 = "In condition of wdx=0.0 (2-dimmensional condition), calculations for kdr=1 (yz plane excitation) are not enabled. " &
                "Converted to kdr=0 (xy plane excitation)."
            msg2_c05 = "In condition of wdy=0.0 (2-dimmensional condition), calculations for kdr=2 (xz plane excitation) are not enabled. " &
                "Converted to kdr=0 (xy plane excitation)."
            ' Scattering analysis forces kdr=0 in the same way as the two 2-D checks above.
            msg2_c06 = "Calculations for ksct=1(scattering field analysis) are limited to the condition for kdr=0 (xy plane excitation). " &
                "Converted to kdr=0."
            ' This and msg2_c08 are the x and y forms of the same xrm/kpx and yrm/kpy pairing.
            msg2_c07 = "xrm>0 is limited to kpx=0. Change to kpx=0."
            msg2_c08 = "yrm>0 is limited to kpy=0. Change to kpy=0."
            ' Both the crn = 0.0 case and the dispersive case end at 0.90, while msg2_g06 gives
            ' 0.99 as the usual value.
            msg2_c09 = "'crn=0.0' is wrong. it is reset to 0.90."
            ' msg5_c01 and msg6_c01 both save to the current folder, one for nk.dat and one for
            ' sub.dat.
            msg5_c01 = "The edited result of nk.dat is saved to the current folder."
            msg5_c02 = "Input the material name."
            ' Material names have to be unique and at most eight characters long. For example,
            ' "SiO2film" has 8 characters and passes the msg5_c04 limit, while a nine-character
            ' name does not.
            msg5_c03 = "The same material name already exists. Change the name."
            msg5_c04 = "The material name must be 8 characters or fewer."
            msg6_c01 = "The edited result of sub.dat is saved to the current folder."
            msg6_c02 = "This is not points data."
            msg6_c03 = "The data is undesignated."
            msg6_c04 = "Input the sub number."
            ' Sub numbers have to be unique, in the same way as material names in msg5_c03.
            msg6_c05 = "The same sub number already exists. Change the number."
            ' msg8_c01 and c02 belong to the Form8 workflow, whose tooltips below start Wsbch and
            ' name the storage folder.
            msg8_c01 = "Close the window of wsbch which has already opened."
            msg8_c02 = "Folder name is not confirmed. After typing folder name, press Enter key."

            ' msg1_00 is the shared double-click hint for most parameter fields on Form1 to Form4.
            ' Rewording it changes all of those tooltips at once.
            msg1_00 = "For more information, doubleclick here."
            ' msg1_01 to msg1_44 feed the Form1 tooltips further down. Each is used by the
            ' SetToolTip call for the control it describes.
            msg1_01 = "The result of a structure setting is drawn."
            msg1_02 = "Exit."
            msg1_02a = "Data is cleared."
            ' Open, Save and Transfer (msg1_03 to msg1_05) all act on structure settings.
            msg1_03 = "An existing structure setting is called."
            msg1_04 = "The condition of a structure setting is saved."
            msg1_05 = "The condition of a structure setting is transformed from an existing data."
            ' This text goes to Button_next, which leads from the structure settings to the source
            ' settings.
            msg1_06 = "The source setting window is calld."
            ' This is ListBox1's tooltip. It is the same list whose SelectedIndex chooses the tool
            ' texts above.
            msg1_07 = "An operated software is selected."
            msg1_08 = "Coordinates for cross-sectional images are selected."
            msg1_09 = "Working language is selected."
            ' msg1_10 to msg1_13 are the hints for the four lists M, B, F and L, in that order.
            msg1_10 = "Designate a line and click the left red-arrow button to set the material condition."
            msg1_11 = "Designate a line and click the left red-arrow button to set the base layer condition."
            msg1_12 = "Designate a line and click the left red-arrow button to set the foreground structure condition."
            msg1_13 = "Designate a line and click the left red-arrow button to set the restriction shape condition."
            ' msg1_14 to msg1_21 are the eight button texts shared by the four lists.
            msg1_14 = "The result is inserted above the designated line."
            msg1_15 = "The result is overwritten on the designated line."
            msg1_16 = "The result is cancelled and it returns to the original designated line."
            msg1_17 = "The result is inserted below the designated line."
            msg1_18 = "The designated line is moved up."
            msg1_19 = "The designated line is moved down."
            msg1_20 = "The designated line is deleted."
            msg1_21 = "The designated line is edited."
            ' The xz, yz and xy hints go to the three cross-section radio buttons. msg1_25 goes to
            ' the layer number of the xy section.
            msg1_22 = "xz cross-section."
            msg1_23 = "yz cross-section."
            msg1_24 = "xy cross-section."
            msg1_25 = "Layer nimber of xy cross-section."
            ' The two language hints go on RadioButton_E and RadioButton_J. This handler writes
            ' both only in English.
            msg1_26 = "In English."
            msg1_27 = "In Japanese."
            msg1_28 = "Line numbers of the foreground structure designated by sub.dat."
            msg1_29 = "Line numbers of the restriction shape designated by sub.dat."
            msg1_30 = "For more information on input/output data after drawing, double-click here."
            ' Several of msg1_31 to msg1_40 are set as tooltips and then replaced by msg1_00 near
            ' the end of the Form1 list.
            msg1_31 = "Internally defined materials are selected."
            msg1_32 = "Externally defined materials are selected."
            msg1_33 = "Light source position is set."
            msg1_34 = "Foreground structures are refered."
            msg1_35 = "Foreground structures (internally/externally defined) are selected."
            msg1_36 = "Foreground structures (internally difined) are selected."
            msg1_37 = "Foreground structures (externally defined) are selected."
            msg1_38 = "Restricted shapes (internally/externally defined) are selected."
            msg1_39 = "Restricted shapes (internally difined) are selected."
            msg1_40 = "Restricted shapes (externally difined) are selected."
            ' msg1_41 and msg1_42 report csx and csy being reset. This method attaches neither of
            ' them to a control.
            msg1_41 = "x-shift(csx) is set to 0.0 due to exceeding the range."
            msg1_42 = "y-shift(csy) is set to 0.0 due to exceeding the range."
            msg1_43 = "The line numbers designated in other setting fields are aligned to the line number changed in each setting field.  "
            msg1_44 = "Revert to the previous settings."
            ' The Form2, Form3 and Form4 button texts run in parallel: 01 Run, 02 Return, 03 Save,
            ' 04 Transfer, 05 Panel13, 07 and 08 the cross-section buttons, and 09 Serial.
            msg2_01 = "Calculations are performed."
            msg2_02 = "It returns to the main windows."
            msg2_03 = "The source-setting condition is saved."
            msg2_04 = "The source-setting condition is transformed from an existing wsf data."
            msg2_05 = "Coordinates for cross-sectional images are selected."
            msg2_06 = "For more information on input/output data after calculation, double-click here."
            msg2_07 = "xz cross-section."
            msg2_08 = "yz cross-section."
            ' The Serial buttons on all three settings forms get this same meaning through
            ' msg2_09, msg3_09 and msg4_09.
            msg2_09 = "Moves to the continuous calculation setting screen."
            msg3_01 = "Calculations are performed."
            msg3_02 = "It returns to the main windows."
            msg3_03 = "The source-setting condition is saved."
            msg3_04 = "The source-setting condition is transformed from an existing wsr data."
            msg3_05 = "Coordinates for cross-sectional images are selected."
            msg3_06 = "Fore more information on input/output data after calculation, double-click here."
            msg3_07 = "xz cross-section."
            msg3_08 = "yz cross-section."
            msg3_09 = "Moves to the continuous calculation setting screen."
            ' msg3_10 and msg3_11 go to Form3.CheckBox1 and CheckBox2, the uniform-intensity
            ' switches for x and y.
            msg3_10 = "The intensity distribution in x-direction is uniformed."
            msg3_11 = "The intensity distribution in y-direction is uniformed."
            msg4_01 = "Calculations are performed."
            msg4_02 = "It returns to the main windows."
            msg4_03 = "The source-setting condition is saved."
            msg4_04 = "The source-setting condition is transformed from an existing wsb data."
            msg4_05 = "Coordinates for cross-sectional images are selected."
            msg4_06 = "Fore more information on input/output data after calculation, double-click here."
            msg4_07 = "xz cross-section."
            msg4_08 = "yz cross-section."
            msg4_09 = "Moves to the continuous calculation setting screen."
            ' The msg5_ texts all go to Form5, whose controls edit nk.dat.
            msg5_01 = "Returns to the main screen."
            msg5_02 = "Write the material name (up to serial 8 characters)."
            msg5_03 = "Clears the pasted data."
            msg5_04 = "Distributed data can be pasted."
            msg5_05 = "Data is converted and added to nk.dat."
            msg5_06 = "The designated entry in nk.dat is Deleted."
            msg5_07 = "The contents of nk.dat are cleared."
            msg5_08 = "The contents of nk.dat are saved."
            msg5_09 = "The contents of nk.dat are read."
            msg5_10 = "The contents of nk.dat."
            msg5_11 = "Material items in nk.dat."
            ' The msg6_ texts all go to Form6, whose controls edit sub.dat and convert point and
            ' AFM data.
            msg6_01 = "Returns to the main screen."
            msg6_02 = "Point data are converted."
            msg6_03 = "AFM data are converted."
            msg6_04 = "Starting number of data to be added to sub.dat."
            msg6_05 = "Step size in the x and y directions of AFM data."
            msg6_06 = "Step size in the z direction of AFM data."
            msg6_07 = "Graphic data can be pasted."
            msg6_08 = "The pasted contents are cleared."
            msg6_09 = "Data is converted and added to sub.dat."
            msg6_10 = "The designated entry in sub.dat is Deleted."
            msg6_11 = "The contents of sub.dat are cleared."
            msg6_12 = "The contents of sub.dat are saved."
            msg6_13 = "The contents of sub.dat are read."
            msg6_14 = "The contents of sub.dat is drawn."
            msg6_15 = "The contents of sub.dat."
            msg6_16 = "The order of sub.dat is sorted."
            ' The msg7_ texts go to Form7, whose TextBox1 and PictureBox1 hold definition
            ' information.
            msg7_01 = "Hides the screen."
            msg7_02 = "Parameter definition information."
            msg7_03 = "Supplemental figure for definition information."
            ' The msg8_ texts go to Form8, which saves continuous input data and registers it with
            ' Wsbch.
            msg8_01 = "Returns to main screen."
            msg8_02 = "Saves continuous input data."
            msg8_03 = "Starts Wsbch and registers input data."
            msg8_04 = "Selected software name."
            msg8_05 = "Storage directory for continuous input data."
            msg8_06 = "Parameters are not set."
            msg8_07 = "Wavelength is used as a parameter."
            msg8_08 = "Incident angle is used as a parameter."
            msg8_09 = "Refractive index is used as a parameter."
            msg8_10 = "Material number of the refractive index to be parameterized."
            msg8_11 = "Layer thickness is used as a parameter."
            msg8_12 = "Number of layers as a parameter (multiple settings possible)"
            ' msg8_13 to msg8_15 describe the start value, step and count. For example, start 0.5,
            ' step 0.1 and count 4 describe 0.5, 0.6, 0.7 and 0.8.
            msg8_13 = "Initial value of a parameter."
            msg8_14 = "Step size of a parameter (can be positive or negative)."
            msg8_15 = "Number of parameter settings."
            msg8_16 = "Continuous input data are generated with file names corresponding to parameter values."
            msg8_17 = "Generated continuous input data."
            ' The msg9_ texts go to Form9, the window that shows input and output contents.
            msg9_01 = "Hides the screen."
            msg9_02 = "Copies the input/output contents to the clipboard."
            msg9_03 = "Draws output contents."
            msg9_04 = "Saves input/output contents."
            msg9_05 = "Definition information of input/output contents."
            msg9_06 = "Input/output content."
            msg9_07 = "Converts aspaces to Tab code."

            ' From here on, each SetToolTip replaces any earlier text on the same control. The
            ' last call for a control in this method decides what the user sees.
            ToolTip1.SetToolTip(Button_draw, msg1_01)
            ToolTip1.SetToolTip(Button_exit, msg1_02)
            ToolTip1.SetToolTip(Clear, msg1_02a)
            ToolTip1.SetToolTip(Open, msg1_03)
            ToolTip1.SetToolTip(Undo, msg1_44)
            ToolTip1.SetToolTip(Save, msg1_04)
            ToolTip1.SetToolTip(Transfer, msg1_05)
            ToolTip1.SetToolTip(Button_next, msg1_06)
            ' ListBox1's own tooltip text stays the same whichever tool is selected. Only the help
            ' texts change with the tool.
            ToolTip1.SetToolTip(ListBox1, msg1_07)
            ToolTip1.SetToolTip(Panel13, msg1_08)
            ' Panel16 holds the language choice, so it gets the language hint msg1_09.
            ToolTip1.SetToolTip(Panel16, msg1_09)
            ' Each list gets its own hint here, unlike the button texts that follow, which are
            ' shared across lists.
            ToolTip1.SetToolTip(HScrolledListBox_M, msg1_10)
            ToolTip1.SetToolTip(HScrolledListBox_B, msg1_11)
            ToolTip1.SetToolTip(HScrolledListBox_F, msg1_12)
            ToolTip1.SetToolTip(HScrolledListBox_L, msg1_13)
            ' The four lists M, B, F and L each have the same eight buttons: Add_1 inserts above,
            ' Add_0 overwrites, Cancel, Add_2 inserts below, Up, Down, Rm and Edit. Each kind of
            ' button shares one message across the lists, so a further list needs all eight calls.
            ToolTip1.SetToolTip(Add_M1, msg1_14)
            ToolTip1.SetToolTip(Add_B1, msg1_14)
            ToolTip1.SetToolTip(Add_F1, msg1_14)
            ToolTip1.SetToolTip(Add_L1, msg1_14)
            ' The Add_?0 buttons overwrite the designated line in place, hence msg1_15 on all
            ' four.
            ToolTip1.SetToolTip(Add_M0, msg1_15)
            ToolTip1.SetToolTip(Add_B0, msg1_15)
            ToolTip1.SetToolTip(Add_F0, msg1_15)
            ToolTip1.SetToolTip(Add_L0, msg1_15)
            ' The Cancel buttons discard the result and go back to the designated line, one for
            ' each list.
            ToolTip1.SetToolTip(Cancel_M, msg1_16)
            ToolTip1.SetToolTip(Cancel_B, msg1_16)
            ToolTip1.SetToolTip(Cancel_F, msg1_16)
            ToolTip1.SetToolTip(Cancel_L, msg1_16)
            ToolTip1.SetToolTip(Add_M2, msg1_17)
            ToolTip1.SetToolTip(Add_B2, msg1_17)
            ToolTip1.SetToolTip(Add_F2, msg1_17)
            ToolTip1.SetToolTip(Add_L2, msg1_17)
            ToolTip1.SetToolTip(Up_M, msg1_18)
            ToolTip1.SetToolTip(Up_B, msg1_18)
            ToolTip1.SetToolTip(Up_F, msg1_18)
            ToolTip1.SetToolTip(Up_L, msg1_18)
            ToolTip1.SetToolTip(Down_M, msg1_19)
            ToolTip1.SetToolTip(Down_B, msg1_19)
            ToolTip1.SetToolTip(Down_F, msg1_19)
            ToolTip1.SetToolTip(Down_L, msg1_19)
            ToolTip1.SetToolTip(Rm_M, msg1_20)
            ToolTip1.SetToolTip(Rm_B, msg1_20)
            ToolTip1.SetToolTip(Rm_F, msg1_20)
            ToolTip1.SetToolTip(Rm_L, msg1_20)
            ToolTip1.SetToolTip(Edit_M, msg1_21)
            ToolTip1.SetToolTip(Edit_B, msg1_21)
            ToolTip1.SetToolTip(Edit_F, msg1_21)
            ToolTip1.SetToolTip(Edit_L, msg1_21)
            ToolTip1.SetToolTip(RadioButton_xz, msg1_22)
            ToolTip1.SetToolTip(RadioButton_yz, msg1_23)
            ToolTip1.SetToolTip(RadioButton_xy, msg1_24)
            ' NumericUpDown_xy chooses which layer's xy section is drawn.
            ToolTip1.SetToolTip(NumericUpDown_xy, msg1_25)
            ToolTip1.SetToolTip(RadioButton_E, msg1_26)
            ToolTip1.SetToolTip(RadioButton_J, msg1_27)
            ToolTip1.SetToolTip(ListBox_F2, msg1_28)
            ToolTip1.SetToolTip(ListBox_L2, msg1_29)
            ' ListBox_M1 gets a tooltip twice in this method. SetToolTip keeps only the last text
            ' per control, so the later msg1_00 call wins over this msg1_31. Moving either call
            ' changes which hint appears.
            ToolTip1.SetToolTip(ListBox_M1, msg1_31)
            ' ListBox_M2 also receives msg1_00 later in this method, so this msg1_32 tooltip is
            ' replaced as well.
            ToolTip1.SetToolTip(ListBox_M2, msg1_32)
            ' The same override applies here: ListBox_B1 ends up with msg1_00 from the later call,
            ' not msg1_33.
            ToolTip1.SetToolTip(ListBox_B1, msg1_33)
            ' TextBox_B is given msg1_00 further down, and that later call is the text that stays.
            ToolTip1.SetToolTip(TextBox_B, msg1_34)
            ' ListBox_F1 and ListBox_F4 get msg1_35 and msg1_36 here, but msg1_00 further down;
            ' only the later texts remain.
            ToolTip1.SetToolTip(ListBox_F1, msg1_35)
            ToolTip1.SetToolTip(ListBox_F4, msg1_36)
            ' ListBox_F2 already received msg1_28 above. This call replaces it, so ListBox_F2
            ' shows msg1_37.
            ToolTip1.SetToolTip(ListBox_F2, msg1_37)
            ' ListBox_L1 and ListBox_L4 are overwritten by msg1_00 below, the same way as the F
            ' lists.
            ToolTip1.SetToolTip(ListBox_L1, msg1_38)
            ToolTip1.SetToolTip(ListBox_L4, msg1_39)
            ' This replaces the msg1_29 set on ListBox_L2 earlier, so the final tooltip is
            ' msg1_40.
            ToolTip1.SetToolTip(ListBox_L2, msg1_40)
            ' CheckBox3 is not in the msg1_00 list below, so msg1_43 remains its tooltip.
            ToolTip1.SetToolTip(CheckBox3, msg1_43)
            ' From here on, the parameter fields of the main window all get msg1_00, which
            ' replaces the texts given to some of these list boxes above.
            ToolTip1.SetToolTip(TextBox_M3, msg1_00)
            ToolTip1.SetToolTip(TextBox_M4, msg1_00)
            ToolTip1.SetToolTip(TextBox_M5, msg1_00)
            ' The base-layer counters and B text boxes share the double-click hint with every
            ' other parameter field.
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
            ' TextBox_A1 to A4 and TextBox_S1 to S4 get the same hint as the layer and shape
            ' fields.
            ToolTip1.SetToolTip(TextBox_A1, msg1_00)
            ToolTip1.SetToolTip(TextBox_A2, msg1_00)
            ToolTip1.SetToolTip(TextBox_A3, msg1_00)
            ToolTip1.SetToolTip(TextBox_A4, msg1_00)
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
            ToolTip1.SetToolTip(ListBox_B1, msg1_00)
            ' Label_F and Label_L are given the same double-click hint as the input fields.
            ToolTip1.SetToolTip(Label_F, msg1_00)
            ToolTip1.SetToolTip(Label_L, msg1_00)

            ' Form2 carries the Wsf settings (msg2_04 refers to wsf data), Form3 the Wsr settings
            ' and Form4 the Wsb settings. Only the objects these names refer to receive the texts.
            Form2.ToolTip1.SetToolTip(Form2.Run, msg2_01)
            Form2.ToolTip1.SetToolTip(Form2.Button_Return, msg2_02)
            Form2.ToolTip1.SetToolTip(Form2.Save, msg2_03)
            Form2.ToolTip1.SetToolTip(Form2.Transfer, msg2_04)
            ' Panel13 holds the cross-section choice on each settings form, as it does on Form1.
            Form2.ToolTip1.SetToolTip(Form2.Panel13, msg2_05)
            Form2.ToolTip1.SetToolTip(Form2.RadioButton_xz, msg2_07)
            Form2.ToolTip1.SetToolTip(Form2.RadioButton_yz, msg2_08)
            Form2.ToolTip1.SetToolTip(Form2.Serial, msg2_09)
            ' msg2_10, msg2_11 and msg2_12 are never assigned in this method. These three tooltips
            ' therefore get whatever those fields held before it ran, not a text chosen here.
            Form2.ToolTip1.SetToolTip(Form2.CheckBox_SC0, msg2_10)
            Form2.ToolTip1.SetToolTip(Form2.CheckBox_F, msg2_11)
            Form2.ToolTip1.SetToolTip(Form2.CheckBox_SP0, msg2_12)
            ' From here on, Form2's parameter fields take the Form1 hint msg1_00 rather than any
            ' msg2_ text.
            Form2.ToolTip1.SetToolTip(Form2.TextBox_L2, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.TextBox_L5, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.TextBox_I1, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.TextBox_I2, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.TextBox_I3, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.TextBox_I4, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.TextBox_I5, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.TextBox_I6, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.TextBox_I7, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.TextBox_I8, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.TextBox_I9, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.TextBox_Ia, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.NumericUpDown_Ib, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.NumericUpDown_Ic, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.NumericUpDown_SC1, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.NumericUpDown_SC2, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.NumericUpDown_SC3, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.NumericUpDown_F1, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.TextBox_F2, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.TextBox_F3, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.NumericUpDown_SP1, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.TextBox_SP2, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.TextBox_SP3, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.NumericUpDown_G2, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.NumericUpDown_G3, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.TextBox_G6, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.ListBox_L1, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.ListBox_L3, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.ListBox_L4, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.ListBox_G1, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.ListBox_G4, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.ListBox_G5, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.ListBox_G7, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.NumericUpDown_B1, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.ListBox_L6, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.ListBox_L7, msg1_00)
            Form2.ToolTip1.SetToolTip(Form2.NumericUpDown_G8, msg1_00)

            ' Form3's list is shorter than Form2's, and it adds CheckBox1 and CheckBox2 for
            ' uniform intensity in x and y.
            Form3.ToolTip1.SetToolTip(Form3.Run, msg3_01)
            Form3.ToolTip1.SetToolTip(Form3.Button_Return, msg3_02)
            Form3.ToolTip1.SetToolTip(Form3.Save, msg3_03)
            Form3.ToolTip1.SetToolTip(Form3.Transfer, msg3_04)
            Form3.ToolTip1.SetToolTip(Form3.Panel13, msg3_05)
            Form3.ToolTip1.SetToolTip(Form3.RadioButton_xz, msg3_07)
            Form3.ToolTip1.SetToolTip(Form3.RadioButton_yz, msg3_08)
            Form3.ToolTip1.SetToolTip(Form3.Serial, msg3_09)
            Form3.ToolTip1.SetToolTip(Form3.CheckBox1, msg3_10)
            Form3.ToolTip1.SetToolTip(Form3.CheckBox2, msg3_11)
            ' Form3's parameter fields also share msg1_00, so rewording msg1_00 changes them
            ' together with Form1's fields.
            Form3.ToolTip1.SetToolTip(Form3.TextBox_G1, msg1_00)
            Form3.ToolTip1.SetToolTip(Form3.TextBox_G2, msg1_00)
            Form3.ToolTip1.SetToolTip(Form3.TextBox_G3, msg1_00)
            Form3.ToolTip1.SetToolTip(Form3.TextBox_I1, msg1_00)
            Form3.ToolTip1.SetToolTip(Form3.TextBox_I2, msg1_00)
            Form3.ToolTip1.SetToolTip(Form3.TextBox_I3, msg1_00)
            Form3.ToolTip1.SetToolTip(Form3.TextBox_I4, msg1_00)
            Form3.ToolTip1.SetToolTip(Form3.TextBox_I6, msg1_00)
            Form3.ToolTip1.SetToolTip(Form3.TextBox_I7, msg1_00)
            Form3.ToolTip1.SetToolTip(Form3.TextBox_I8, msg1_00)
            Form3.ToolTip1.SetToolTip(Form3.ListBox_G4, msg1_00)
            Form3.ToolTip1.SetToolTip(Form3.NumericUpDown_B1, msg1_00)
            Form3.ToolTip1.SetToolTip(Form3.NumericUpDown_G5, msg1_00)
            Form3.ToolTip1.SetToolTip(Form3.TextBox_I5a, msg1_00)

            ' Form4 takes msg4_01 to msg4_09 in the same button order as Form2 and Form3.
            Form4.ToolTip1.SetToolTip(Form4.Run, msg4_01)
            Form4.ToolTip1.SetToolTip(Form4.Button_Return, msg4_02)
            Form4.ToolTip1.SetToolTip(Form4.Save, msg4_03)
            Form4.ToolTip1.SetToolTip(Form4.Transfer, msg4_04)
            Form4.ToolTip1.SetToolTip(Form4.Panel13, msg4_05)
            Form4.ToolTip1.SetToolTip(Form4.RadioButton_xz, msg4_07)
            Form4.ToolTip1.SetToolTip(Form4.RadioButton_yz, msg4_08)
            Form4.ToolTip1.SetToolTip(Form4.Serial, msg4_09)
            Form4.ToolTip1.SetToolTip(Form4.NumericUpDown_G1, msg1_00)
            Form4.ToolTip1.SetToolTip(Form4.TextBox_G2, msg1_00)
            Form4.ToolTip1.SetToolTip(Form4.NumericUpDown_G4, msg1_00)
            Form4.ToolTip1.SetToolTip(Form4.NumericUpDown_G5, msg1_00)
            Form4.ToolTip1.SetToolTip(Form4.TextBox_I1, msg1_00)
            Form4.ToolTip1.SetToolTip(Form4.TextBox_I2, msg1_00)
            Form4.ToolTip1.SetToolTip(Form4.TextBox_I3, msg1_00)
            Form4.ToolTip1.SetToolTip(Form4.TextBox_I5, msg1_00)
            Form4.ToolTip1.SetToolTip(Form4.TextBox_I6, msg1_00)
            Form4.ToolTip1.SetToolTip(Form4.TextBox_I7, msg1_00)
            Form4.ToolTip1.SetToolTip(Form4.TextBox_I8, msg1_00)
            Form4.ToolTip1.SetToolTip(Form4.TextBox_I9, msg1_00)
            Form4.ToolTip1.SetToolTip(Form4.TextBox_Ia, msg1_00)
            Form4.ToolTip1.SetToolTip(Form4.TextBox_Ib, msg1_00)
            Form4.ToolTip1.SetToolTip(Form4.ListBox_G3, msg1_00)
            Form4.ToolTip1.SetToolTip(Form4.ListBox_I4, msg1_00)
            Form4.ToolTip1.SetToolTip(Form4.ListBox_Ic, msg1_00)
            Form4.ToolTip1.SetToolTip(Form4.NumericUpDown_B1, msg1_00)

            ' Each Form5 control gets its own text from msg5_01 to msg5_11, and no shared hint is
            ' used on this form.
            Form5.ToolTip1.SetToolTip(Form5.Return_nk, msg5_01)
            Form5.ToolTip1.SetToolTip(Form5.TextBox_name, msg5_02)
            Form5.ToolTip1.SetToolTip(Form5.Button_nk1, msg5_03)
            Form5.ToolTip1.SetToolTip(Form5.TextBox_nk, msg5_04)
            Form5.ToolTip1.SetToolTip(Form5.Add_nk, msg5_05)
            Form5.ToolTip1.SetToolTip(Form5.Rm_nk, msg5_06)
            Form5.ToolTip1.SetToolTip(Form5.Button_nk2, msg5_07)
            Form5.ToolTip1.SetToolTip(Form5.Save, msg5_08)
            Form5.ToolTip1.SetToolTip(Form5.Open, msg5_09)
            Form5.ToolTip1.SetToolTip(Form5.ListBox_nk, msg5_10)
            Form5.ToolTip1.SetToolTip(Form5.ListBox1, msg5_11)

            ' Form6 likewise gets one text per control, from msg6_01 to msg6_16.
            Form6.ToolTip1.SetToolTip(Form6.Button_sb, msg6_01)
            Form6.ToolTip1.SetToolTip(Form6.RadioButton_sb1, msg6_02)
            Form6.ToolTip1.SetToolTip(Form6.RadioButton_sb2, msg6_03)
            Form6.ToolTip1.SetToolTip(Form6.TextBox_sb1, msg6_04)
            Form6.ToolTip1.SetToolTip(Form6.TextBox_sb2, msg6_05)
            Form6.ToolTip1.SetToolTip(Form6.TextBox_sb3, msg6_06)
            Form6.ToolTip1.SetToolTip(Form6.TextBox_sb, msg6_07)
            Form6.ToolTip1.SetToolTip(Form6.Button_sb1, msg6_08)
            Form6.ToolTip1.SetToolTip(Form6.Add_sb, msg6_09)
            Form6.ToolTip1.SetToolTip(Form6.Rm_sb, msg6_10)
            Form6.ToolTip1.SetToolTip(Form6.Button_sb2, msg6_11)
            Form6.ToolTip1.SetToolTip(Form6.Save, msg6_12)
            Form6.ToolTip1.SetToolTip(Form6.Open, msg6_13)
            Form6.ToolTip1.SetToolTip(Form6.Button_draw, msg6_14)
            Form6.ToolTip1.SetToolTip(Form6.ListBox_sb, msg6_15)
            Form6.ToolTip1.SetToolTip(Form6.Button_sort, msg6_16)

            ' Form7.TextBox1 is the same control whose font is set at the top of this branch.
            Form7.ToolTip1.SetToolTip(Form7.Button1, msg7_01)
            Form7.ToolTip1.SetToolTip(Form7.TextBox1, msg7_02)
            Form7.ToolTip1.SetToolTip(Form7.PictureBox1, msg7_03)

            ' Form8's texts go first to its Return, Save and Wsbch buttons and then to its
            ' parameter choices.
            Form8.ToolTip1.SetToolTip(Form8.Button_Return, msg8_01)
            Form8.ToolTip1.SetToolTip(Form8.Save, msg8_02)
            Form8.ToolTip1.SetToolTip(Form8.Wsbch, msg8_03)
            Form8.ToolTip1.SetToolTip(Form8.ListBox1, msg8_04)
            Form8.ToolTip1.SetToolTip(Form8.TextBox3, msg8_05)
            Form8.ToolTip1.SetToolTip(Form8.RadioButton_nothing, msg8_06)
            Form8.ToolTip1.SetToolTip(Form8.RadioButton_Lam, msg8_07)
            Form8.ToolTip1.SetToolTip(Form8.RadioButton_th, msg8_08)
            Form8.ToolTip1.SetToolTip(Form8.RadioButton_an, msg8_09)
            ' Two lines down, TextBox_tk receives msg8_12, which replaces this msg8_10 text on the
            ' same control.
            Form8.ToolTip1.SetToolTip(Form8.TextBox_tk, msg8_10)
            Form8.ToolTip1.SetToolTip(Form8.RadioButton_tk, msg8_11)
            Form8.ToolTip1.SetToolTip(Form8.TextBox_tk, msg8_12)
            ' TextBox1, TextBox2 and NumericUpDown1 get the start, step and count texts of the
            ' parameter sweep.
            Form8.ToolTip1.SetToolTip(Form8.TextBox1, msg8_13)
            Form8.ToolTip1.SetToolTip(Form8.TextBox2, msg8_14)
            Form8.ToolTip1.SetToolTip(Form8.NumericUpDown1, msg8_15)
            Form8.ToolTip1.SetToolTip(Form8.Convert, msg8_16)
            Form8.ToolTip1.SetToolTip(Form8.ListBox_name, msg8_17)

            ' Form9's buttons are numbered out of step with their tasks: Button4 draws and Button3
            ' saves.
            Form9.ToolTip1.SetToolTip(Form9.Button1, msg9_01)
            Form9.ToolTip1.SetToolTip(Form9.Button2, msg9_02)
            Form9.ToolTip1.SetToolTip(Form9.Button4, msg9_03)
            Form9.ToolTip1.SetToolTip(Form9.Button3, msg9_04)
            ' This is the box whose font is set to 12-point Times New Roman at the top of this
            ' branch.
            Form9.ToolTip1.SetToolTip(Form9.TextBox1, msg9_05)
            Form9.ToolTip1.SetToolTip(Form9.RichTextBox1, msg9_06)
            Form9.ToolTip1.SetToolTip(Form9.CheckBox1, msg9_07)
        End If

    End Sub
End Class
