' Wires Form2's load, click, button and closing events to handlers with empty bodies, so each
' event runs with no added behaviour.
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Public Class Form2
    ' 不採用
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub Form2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

    End Sub

    Private Sub Form2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click

    End Sub

    ''' <summary>
    ''' This handler never sets e.Cancel, so it does not block the form from closing.
    ''' </summary>
    Private Sub Form2_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing


    End Sub

End Class
