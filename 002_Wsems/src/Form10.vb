''' <summary>
''' Enforces a 406-pixel minimum form width and stretches PictureBox1 to follow resizes.
''' </summary>
Public Class Form10
    Private Sub Form10_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If Me.Width < 406 Then
            ' Setting Width raises Resize again, so the Else branch then sizes the picture.
            Me.Width = 406
        Else
            PictureBox1.Width = Math.Max(Me.Width - 20, 387)
            PictureBox1.Height = Me.Height - 43
        End If
    End Sub
End Class
