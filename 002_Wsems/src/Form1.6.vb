' Event handlers for the main form's entry controls, which do two jobs. Double-clicking a field or
' list shows a help window (Form7) beside the form, with an optional picture and a message, and
' sizes that window to fit. Selecting a line in one of the scrolled list boxes splits that
' fixed-width text line by character position and loads the pieces back into the matching panel's
' controls. A right-click on a scrolled list clears its selection. Each parse runs inside Try, so
' a short or badly formed line shows a caution message instead of throwing.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Security.Cryptography

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
#Region "Form1 Lcl function (AbcClick)"

	Private Sub TextBox_A2_doubleclick(sender As Object, e As EventArgs)

		' Hiding all three helper windows first means only Form7 is left showing, whichever one
		' was open before.
		Form7.Hide()
		Form9.Hide()
		Form10.Hide()

		Form7.Show()
		Form7.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		' Form7 is placed 528 pixels to the right of this form's top-left corner, level with its
		' top edge.
		Form7.Location = Me.Location + New System.Drawing.Point(528, 0)

		Dim imgFile As String
		imgFile = ""

		' The picture depends on the ListBox1 selection, and selections 1 and 2 share one image.
		If ListBox1.SelectedIndex = 0 Then
			imgFile = CurDir & "\picture\1_a02.png"
		ElseIf ListBox1.SelectedIndex = 1 Then
			imgFile = CurDir & "\picture\1_a06.png"
		ElseIf ListBox1.SelectedIndex = 2 Then
			imgFile = CurDir & "\picture\1_a06.png"
		End If
		If File.Exists(imgFile) Then

			Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
			Dim oldImg As Image = Form7.PictureBox1.Image
			Form7.PictureBox1.Image = Image.FromFile(imgFile)
			' The old image is disposed only after the new one has been assigned, so the
			' PictureBox never holds a disposed image.
			If oldImg IsNot Nothing Then oldImg.Dispose()
			' A second, stream-based load reads only the pixel size: height = width * imgHeight /
			' imgWidth keeps the aspect ratio, e.g. width 480 with an 800x600 image gives 360.
			Using fs As New FileStream(imgFile, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
				Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
			End Using

		Else
			' With no picture file, the picture area collapses to zero height, so the text fills
			' the window.
			Form7.PictureBox1.Height = 0
		End If

		Form7.TextBox1.Text = msg1_a02
		Module1.kfrm = 1
		' kfrm is set before Scl7 runs, and Form7's height is computed only after Scl7, so it uses
		' TextBox1's height as Scl7 leaves it, plus the picture plus a 42-pixel margin.
		Scl7()
		Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42

	End Sub

	''' <summary>
	''' Same flow as TextBox_A2_doubleclick, with the A3 pictures and message.
	''' </summary>
	Private Sub TextBox_A3_doubleclick(sender As Object, e As EventArgs)

		Form7.Hide()
		Form9.Hide()
		Form10.Hide()

		Form7.Show()
		Form7.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Form7.Location = Me.Location + New System.Drawing.Point(528, 0)

		Dim imgFile As String
		imgFile = ""

		If ListBox1.SelectedIndex = 0 Then
			imgFile = CurDir & "\picture\1_a03.png"
		ElseIf ListBox1.SelectedIndex = 1 Then
			imgFile = CurDir & "\picture\1_a07.png"
		ElseIf ListBox1.SelectedIndex = 2 Then
			imgFile = CurDir & "\picture\1_a07.png"
		End If
		If File.Exists(imgFile) Then

			Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
			Dim oldImg As Image = Form7.PictureBox1.Image
			Form7.PictureBox1.Image = Image.FromFile(imgFile)
			If oldImg IsNot Nothing Then oldImg.Dispose()
			Using fs As New FileStream(imgFile, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
				Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
			End Using

		Else
			Form7.PictureBox1.Height = 0
		End If

		Form7.TextBox1.Text = msg1_a03
		Module1.kfrm = 1
		Scl7()
		Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42

	End Sub

	''' <summary>
	''' Same flow as TextBox_A2_doubleclick, with the A4 pictures and message.
	''' </summary>
	Private Sub TextBox_A4_doubleclick(sender As Object, e As EventArgs)

		Form7.Hide()
		Form9.Hide()
		Form10.Hide()

		Form7.Show()
		Form7.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Form7.Location = Me.Location + New System.Drawing.Point(528, 0)

		Dim imgFile As String
		imgFile = ""

		If ListBox1.SelectedIndex = 0 Then
			imgFile = CurDir & "\picture\1_a04.png"
		ElseIf ListBox1.SelectedIndex = 1 Then
			imgFile = CurDir & "\picture\1_a08.png"
		ElseIf ListBox1.SelectedIndex = 2 Then
			imgFile = CurDir & "\picture\1_a08.png"
		End If
		If File.Exists(imgFile) Then

			Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
			Dim oldImg As Image = Form7.PictureBox1.Image
			Form7.PictureBox1.Image = Image.FromFile(imgFile)
			If oldImg IsNot Nothing Then oldImg.Dispose()
			Using fs As New FileStream(imgFile, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
				Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
			End Using

		Else
			Form7.PictureBox1.Height = 0
		End If

		Form7.TextBox1.Text = msg1_a04
		Module1.kfrm = 1
		Scl7()
		Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42
	End Sub

	''' <summary>
	''' ClearSelected sets SelectedIndex to -1, so the SelectedIndexChanged handler fires and
	''' returns at its -1 check without touching the controls.
	''' </summary>
	Private Sub HscrolledListBox_M_MouseDown(sender As Object, e As MouseEventArgs)

		Select Case e.Button
			Case Windows.Forms.MouseButtons.Right
				HScrolledListBox_M.ClearSelected()
		End Select

	End Sub

	Private Sub HscrolledListBox_B_MouseDown(sender As Object, e As MouseEventArgs)

		Select Case e.Button
			Case Windows.Forms.MouseButtons.Right
				HScrolledListBox_B.ClearSelected()
		End Select

	End Sub

	Private Sub HScrolledListBox_F_MouseDown(sender As Object, e As MouseEventArgs)

		Select Case e.Button
			Case Windows.Forms.MouseButtons.Right
				HScrolledListBox_F.ClearSelected()
		End Select

	End Sub

	Private Sub HscrolledListBox_L_MouseDown(sender As Object, e As MouseEventArgs)

		Select Case e.Button
			Case Windows.Forms.MouseButtons.Right
				HScrolledListBox_L.ClearSelected()
		End Select

	End Sub

	''' <summary>
	''' A line holds a name in columns 8-15, a ListBox_M3 index in 16-19 and three 10-character
	''' values from column 20.
	''' </summary>
	Private Sub HScrolledListBox_M_SelectedIndexChanged(sender As Object, e As EventArgs)

		Dim i As Integer
		Dim svc As String

		Try
			i = HScrolledListBox_M.SelectedIndex
			If i = -1 Then Exit Sub      'Not selected any item
			svc = HScrolledListBox_M.Items.Item(i)

			' A blank name column means the line carries explicit values, which selects the third
			' radio option.
			If svc.Substring(8, 8).Trim = "" Then

				TextBox_M3.Text = svc.Substring(20, 10).Trim
				TextBox_M4.Text = svc.Substring(30, 10).Trim
				TextBox_M5.Text = svc.Substring(40, 10).Trim
				RadioButton_M3.Checked = True

			Else
				' The name is looked up first in ListBox_M1 and then in ListBox_M2. A match in M1
				' jumps past the M2 search, and no match in either leaves both radio buttons as
				' they were.
				For i = 0 To ListBox_M1.Items.Count - 1
					If ListBox_M1.Items(i) = svc.Substring(8, 8).Trim Then
						ListBox_M1.SelectedIndex = i
						RadioButton_M1.Checked = True
						GoTo 10
					End If
				Next i

				For i = 0 To ListBox_M2.Items.Count - 1
					If ListBox_M2.Items(i) = svc.Substring(8, 8).Trim Then
						ListBox_M2.SelectedIndex = i
						RadioButton_M2.Checked = True
						Exit For
					End If
				Next i

			End If

10:
			' With Option Strict Off, the text field is converted to the index implicitly. A
			' non-numeric or out-of-range value throws and lands in the Catch below.
			ListBox_M3.SelectedIndex = svc.Substring(16, 4).Trim

		Catch ex As Exception

			MessageBox.Show(msg1_c12, "Caution", MessageBoxButtons.OK)
			Exit Sub
		End Try

	End Sub

	Private Sub HScrolledListBox_B_SelectedIndexChanged(sender As Object, e As EventArgs)


		' bset records whether Panel_B1 was already enabled, so the panel can be enabled while its
		' controls are filled and then returned to its earlier state.
		Dim i As Integer
		Dim svx As String
		Dim vc As Integer
		Dim bset As Integer

		Try
			i = HScrolledListBox_B.SelectedIndex
			If i = -1 Then Exit Sub      'Not selected any item

			bset = 0
			If Panel_B1.Enabled = True Then bset = 1
			If bset = 0 Then Panel_B1.Enabled = True

			' Shows the selected line's 1-based position, e.g. the first line gives 1.
			NumericUpDown_xy.Text() = i + 1

			svx = HScrolledListBox_B.Items.Item(i)

			' khmx keeps the longest line length seen so far and never shrinks. The scroll width
			' is about 6.2 pixels per character, e.g. 50 characters give CInt(310) = 310.
			If VB.Len(svx) > khmx Then khmx = VB.Len(svx)
			HScrolledListBox_B.HorizontalExtent = CInt(khmx * 6.2)

			' Lines starting with "c" carry no fields, so only the panel restore below runs for
			' them.
			If Not svx.Substring(0, 1) = "c" Then

				ListBox_B1.SelectedIndex = svx.Substring(5, 3).Trim
				NumericUpDown_B.Text = svx.Substring(8, 4).Trim
				NumericUpDown_Bp.Text = svx.Substring(12, 4).Trim
				TextBox_B1.Text = svx.Substring(16, 9).Trim

				' From column 25 the line holds 5-character numbers, each written to TextBox_B on
				' its own line. The loop stops at the first blank field.
				vc = 25
				TextBox_B.Text = ""
				Try
					' VB.Mid is 1-based, so Mid(svx, vc + 1, 5) covers the same characters as
					' Substring(vc, 5). Unlike Substring, Mid does not throw when fewer than 5
					' characters remain.
					Do While VB.Len(VB.Mid(svx, vc + 1, 5).Trim) > 0

						' A trailing field shorter than 5 characters makes Substring throw
						' ArgumentOutOfRangeException. The empty inner Catch ends the loop there
						' and keeps the numbers already added.
						TextBox_B.AppendText(CInt(svx.Substring(vc, 5).Trim) & vbCrLf)
						vc = vc + 5
					Loop
				Catch ex As System.ArgumentOutOfRangeException
				End Try

			End If

10:
			If bset = 0 Then Panel_B1.Enabled = False
		Catch ex As Exception

			' The panel is restored on the error path too, so a failed parse never leaves Panel_B1
			' enabled when it was disabled before.
			If bset = 0 Then Panel_B1.Enabled = False
			MessageBox.Show(msg1_c13, "Caution", MessageBoxButtons.OK)
			Exit Sub
		End Try

	End Sub
	Private Sub HScrolledListBox_F_SelectedIndexChanged(sender As Object, e As EventArgs)

		Dim i As Integer
		Dim svf As String
		Dim bset As Integer
		Dim lty As Integer
		Dim vfc As Integer

		Try
			i = HScrolledListBox_F.SelectedIndex
			If i = -1 Then Exit Sub      'Not selected any item

			bset = 0
			If Panel_F1.Enabled = True Then bset = 1
			If bset = 0 Then Panel_F1.Enabled = True

			svf = HScrolledListBox_F.Items.Item(i)

			' Layout: 5-8 count, 9-13 value, 14-16 type code lty, 17-21 signed code vfc, then
			' 22-29 and nine 10-character fields from 30 to 109.
			NumericUpDown_F.Text = svf.Substring(5, 4).Trim
			TextBox_F.Text = ""
			TextBox_F.AppendText(svf.Substring(9, 5).Trim)

			lty = CInt(svf.Substring(14, 3).Trim)
			vfc = CInt(svf.Substring(17, 5).Trim)

			' For lty 0, the sign of vfc sets the checkbox and its magnitude is the ListBox_F4
			' index, e.g. vfc -3 checks the box and selects index 3.
			If lty = 0 Then
				ListBox_F1.SelectedIndex = 0
				If vfc >= 0 Then
					CheckBox_F.Checked = False
					ListBox_F4.SelectedIndex = vfc
				Else
					CheckBox_F.Checked = True
					ListBox_F4.SelectedIndex = -vfc
				End If
			ElseIf lty = 1 Then
				ListBox_F1.SelectedIndex = 1
				CheckBox_F.Checked = False
				' For lty 1 or -1, the checkbox follows the sign of lty and ListBox_F2 is searched
				' for an item equal to vfc. Clearing first means no match leaves nothing selected.
				' Any other lty leaves these controls unchanged.
				ListBox_F2.ClearSelected()
				For i = 0 To ListBox_F2.Items.Count - 1
					If ListBox_F2.Items(i) = vfc Then
						ListBox_F2.SelectedIndex = i
						Exit For
					End If
				Next i
			ElseIf lty = -1 Then
				ListBox_F1.SelectedIndex = 1
				CheckBox_F.Checked = True
				ListBox_F2.ClearSelected()
				For i = 0 To ListBox_F2.Items.Count - 1
					If ListBox_F2.Items(i) = vfc Then
						ListBox_F2.SelectedIndex = i
						Exit For
					End If
				Next i
			End If

10:
			TextBox_F1.Text = svf.Substring(22, 8).Trim
			TextBox_F2.Text = svf.Substring(30, 10).Trim
			TextBox_F3.Text = svf.Substring(40, 10).Trim
			TextBox_F4.Text = svf.Substring(50, 10).Trim
			TextBox_F5.Text = svf.Substring(60, 10).Trim
			TextBox_F6.Text = svf.Substring(70, 10).Trim
			TextBox_F7.Text = svf.Substring(80, 10).Trim
			TextBox_F8.Text = svf.Substring(90, 10).Trim
			TextBox_F9.Text = svf.Substring(100, 10).Trim

			' The first ListBox_F1 item shows the index list ListBox_F4. Any other selection shows
			' ListBox_F2 with its button.
			If (ListBox_F1.GetSelected(0) = True) Then
				ListBox_F4.Visible = True
				ListBox_F2.Visible = False
				Button_F2.Visible = False
			Else
				ListBox_F4.Visible = False
				ListBox_F2.Visible = True
				Button_F2.Visible = True
			End If
			' Add_F0 is only ever made visible here, and only while Cancel_F is showing.
			If Cancel_F.Visible = True Then
				Add_F0.Visible = True
			End If

			If bset = 0 Then Panel_F1.Enabled = False

		Catch ex As Exception

			If bset = 0 Then Panel_F1.Enabled = False
			MessageBox.Show(msg1_c14, "Caution", MessageBoxButtons.OK)
			Exit Sub
		End Try
	End Sub

	''' <summary>
	''' Same column layout and type-code handling as the F list, but there are no count or value
	''' fields, and only eight 10-character fields are read, ending at column 99.
	''' </summary>
	Private Sub HScrolledListBox_L_SelectedIndexChanged(sender As Object, e As EventArgs)

		Dim i As Integer
		Dim svx As String
		Dim bset As Integer
		Dim lty As Integer
		Dim vfc As Integer

		Try
			i = HScrolledListBox_L.SelectedIndex
			If i = -1 Then Exit Sub      'Not selected any item

			bset = 0
			If Panel_L1.Enabled = True Then bset = 1
			If bset = 0 Then Panel_L1.Enabled = True

			svx = HScrolledListBox_L.Items.Item(i)

			lty = CInt(svx.Substring(14, 3).Trim)
			vfc = CInt(svx.Substring(17, 5).Trim)

			If lty = 0 Then
				ListBox_L1.SelectedIndex = 0
				If vfc >= 0 Then
					CheckBox_L.Checked = False
					ListBox_L4.SelectedIndex = vfc
				Else
					CheckBox_L.Checked = True
					ListBox_L4.SelectedIndex = -vfc
				End If
			ElseIf lty = 1 Then
				ListBox_L1.SelectedIndex = 1
				CheckBox_L.Checked = False
				ListBox_L2.ClearSelected()
				For i = 0 To ListBox_L2.Items.Count - 1
					If ListBox_L2.Items(i) = vfc Then
						ListBox_L2.SelectedIndex = i
						Exit For
					End If
				Next i

			ElseIf lty = -1 Then
				ListBox_L1.SelectedIndex = 1
				CheckBox_L.Checked = True
				ListBox_L2.ClearSelected()
				For i = 0 To ListBox_L2.Items.Count - 1
					If ListBox_L2.Items(i) = vfc Then
						ListBox_L2.SelectedIndex = i
						Exit For
					End If
				Next i

			End If

10:
			TextBox_L1.Text = svx.Substring(22, 8).Trim
			TextBox_L2.Text = svx.Substring(30, 10).Trim
			TextBox_L3.Text = svx.Substring(40, 10).Trim
			TextBox_L4.Text = svx.Substring(50, 10).Trim
			TextBox_L5.Text = svx.Substring(60, 10).Trim
			TextBox_L6.Text = svx.Substring(70, 10).Trim
			TextBox_L7.Text = svx.Substring(80, 10).Trim
			TextBox_L8.Text = svx.Substring(90, 10).Trim

			If (ListBox_L1.GetSelected(0) = True) Then
				ListBox_L4.Visible = True
				ListBox_L2.Visible = False
				Button_L2.Visible = False
			Else
				ListBox_L4.Visible = False
				ListBox_L2.Visible = True
				Button_L2.Visible = True
			End If
			If Cancel_L.Visible = True Then
				Add_L0.Visible = True
			End If

			If bset = 0 Then Panel_L1.Enabled = False

		Catch ex As Exception

			If bset = 0 Then Panel_L1.Enabled = False
			MessageBox.Show(msg1_c15, "Caution", MessageBoxButtons.OK)
			Exit Sub
		End Try

	End Sub

	Private Sub ListBox_M1_DoubleClick(sender As Object, e As EventArgs)

		Form7.Hide()
		Form9.Hide()
		Form10.Hide()

		Form7.Show()
		Form7.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Form7.Location = Me.Location + New System.Drawing.Point(528, 0)

		Dim imgFile As String
		' A path equal to the current directory is not a file to File.Exists, so this handler
		' always takes the zero-height picture branch.
		imgFile = CurDir & ""
		If File.Exists(imgFile) Then
			Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
			Dim oldImg As Image = Form7.PictureBox1.Image
			Form7.PictureBox1.Image = Image.FromFile(imgFile)
			If oldImg IsNot Nothing Then oldImg.Dispose()
			Using fs As New FileStream(imgFile, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
				Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
			End Using
		Else
			Form7.PictureBox1.Height = 0
		End If

		Form7.TextBox1.Text = msg1_m01
		Module1.kfrm = 1
		Scl7()
		Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42

	End Sub

	''' <summary>
	''' Same flow as ListBox_M1_DoubleClick, showing msg1_m02.
	''' </summary>
	Private Sub ListBox_M2_DoubleClick(sender As Object, e As EventArgs)

		Form7.Hide()
		Form9.Hide()
		Form10.Hide()

		Form7.Show()
		Form7.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Form7.Location = Me.Location + New System.Drawing.Point(528, 0)

		Dim imgFile As String
		imgFile = ""
		If File.Exists(imgFile) Then
			Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
			Dim oldImg As Image = Form7.PictureBox1.Image
			Form7.PictureBox1.Image = Image.FromFile(imgFile)
			If oldImg IsNot Nothing Then oldImg.Dispose()
			Using fs As New FileStream(imgFile, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
				Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
			End Using
		Else
			Form7.PictureBox1.Height = 0
		End If

		Form7.TextBox1.Text = msg1_m02
		Module1.kfrm = 1
		Scl7()
		Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42

	End Sub

	''' <summary>
	''' Same flow as ListBox_M1_DoubleClick, showing msg1_m06.
	''' </summary>
	Private Sub ListBox_M3_DoubleClick(sender As Object, e As EventArgs)

		Form7.Hide()
		Form9.Hide()
		Form10.Hide()

		Form7.Show()
		Form7.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Form7.Location = Me.Location + New System.Drawing.Point(528, 0)

		Dim imgFile As String
		imgFile = CurDir & ""
		If File.Exists(imgFile) Then
			Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
			Dim oldImg As Image = Form7.PictureBox1.Image
			Form7.PictureBox1.Image = Image.FromFile(imgFile)
			If oldImg IsNot Nothing Then oldImg.Dispose()
			Using fs As New FileStream(imgFile, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
				Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
			End Using
		Else
			Form7.PictureBox1.Height = 0
		End If

		Form7.TextBox1.Text = msg1_m06
		Module1.kfrm = 1
		Scl7()
		Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42

	End Sub

	Private Sub ListBox_F1_DoubleClick(sender As Object, e As EventArgs)

		Form7.Hide()
		Form9.Hide()
		Form10.Hide()

		Form7.Show()
		Form7.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Form7.Location = Me.Location + New System.Drawing.Point(528, 0)

		Dim imgFile As String
		imgFile = CurDir & ""
		If File.Exists(imgFile) Then
			Form7.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
			Dim oldImg As Image = Form7.PictureBox1.Image
			Form7.PictureBox1.Image = Image.FromFile(imgFile)
			If oldImg IsNot Nothing Then oldImg.Dispose()
			Using fs As New FileStream(imgFile, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
				Form7.PictureBox1.Height = CInt(Form7.PictureBox1.Width * img.Height / img.Width)
			End Using
		Else
			Form7.PictureBox1.Height = 0
		End If

		' The message follows the ListBox_F1 selection. With neither item selected, TextBox1 keeps
		' whatever text it showed before.
		If ListBox_F1.SelectedIndex = 0 Then
			Form7.TextBox1.Text = msg1_f_2
		ElseIf ListBox_F1.SelectedIndex = 1 Then
			Form7.TextBox1.Text = msg1_f_2a
		End If
		Module1.kfrm = 1
		Scl7()
		Form7.Height = Form7.TextBox1.Height + Form7.PictureBox1.Height + 42

	End Sub

#End Region


End Class
