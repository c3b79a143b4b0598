' Runs a timed animation loop on BackgroundWorker1: the worker sleeps tCal0 between ticks and
' reports progress, and the UI-thread ProgressChanged handler advances the frame counter ncnt and
' calls Calc. The shared flag kbsy keeps ticks from piling up, kskp = 2 aborts, and kstp records a
' Stop press. On completion the buttons are re-enabled and, unless Stop was pressed or Stream was
' checked, drawing restarts.
Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "BackgroundWorker1"
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim nmax As Integer = CInt(e.Argument)

        Me.Invoke(New MethodInvoker(Sub()
                                        Button3.ForeColor = Color.Gray
                                        ' Starts ncnt one step below the start frame, so the first
                                        ' tick lands on it: start 5, step 2 gives 3, and then 5.
                                        ncnt = CInt(TextBox4.Text) - CInt(NumericUpDown3.Value)
                                    End Sub))

        For ii As Integer = 1 To nmax
            If kskp = 2 Or BackgroundWorker1.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If
            Thread.Sleep(tCal0)

            ' kbsy is 1 while ProgressChanged is still running, so ticks that arrive then are
            ' dropped rather than queued.
            If kbsy = 0 Then
                BackgroundWorker1.ReportProgress(ii)
            End If

        Next
        e.Cancel = True

    End Sub

    Private Sub BackgroundWorker1_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        kbsy = 1

        ' Data is read only while kread is 0, and Read1 runs only after Read and when path1 is
        ' set.
        If path <> "" And kread = 0 Then
            Read()
            If path1 <> "" Then
                Read1()
            End If
        End If

        ' A skip request still clears kbsy, so later ticks are not blocked.
        If kskp = 2 Then
            kbsy = 0
            Exit Sub
        End If

        ' Keeps the previous frame for Calc and never lets it fall below 1.
        ncnt0 = Math.Max(ncnt, 1)
        ncnt += CInt(NumericUpDown3.Value)

        Calc()
        kbsy = 0

    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Button3.ForeColor = Color.Black
        Call EnableAllButtons()

        ' Stream mode ends by unchecking itself and does not restart.
        If CheckBox1.CheckState = CheckState.Checked Then
            CheckBox1.Checked = False
            CheckBox1.Text = "Stream"
            Exit Sub
        End If

        ' kstp stays 0 unless Stop was pressed, so a run that ends on its own starts again from
        ' frame 1.
        If kstp = 0 Then
            TextBox4.Text = "1"
            Button_draw.PerformClick()
        End If
    End Sub

#End Region

#Region "Buttons"
    Private Sub DisableAllButtons()

        Button_draw.Enabled = False
        Button8a.Enabled = False
        Button8b.Enabled = False
        Button_exit.Enabled = False

    End Sub

    Private Sub EnableAllButtons()

        Button_draw.Enabled = True
        Button8a.Enabled = True
        Button8b.Enabled = True
        Button_exit.Enabled = True
        Button_stop.ForeColor = Color.Black

        Button3.BringToFront()

    End Sub

    Private Sub Button_stop_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_stop.Click

        If BackgroundWorker1.IsBusy = True Then

            BackgroundWorker1.CancelAsync()

            kstp = 1

        End If

    End Sub

    ''' <summary>
    ''' Cancellation is requested and kstp is set on press.
    ''' </summary>
    Private Sub Button_stop_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button_stop.MouseDown
        If BackgroundWorker1.IsBusy = True Then

            BackgroundWorker1.CancelAsync()

            kstp = 1

        End If

    End Sub

#End Region

End Class
