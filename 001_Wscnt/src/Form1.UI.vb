' Adds a private structure to the partial Form1 class that holds a rectangle as four integer
' edges.
Option Strict On

Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Form1 : Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "


#End Region

    Private Structure RECT
        Public left As Integer
        Public top As Integer
        Public right As Integer
        Public bottom As Integer
    End Structure

End Class
