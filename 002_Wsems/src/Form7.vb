' Parameter help: the text (TextBox1) and picture (PictureBox1) the double-clicked item shows.
Public Class Form7
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Hide()
    End Sub
End Class
