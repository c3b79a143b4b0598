' Stand-in for the outside control HScrolledListBox.HScrolledListBox, which can't be had here: a
' ListBox that raises Scroll(sender, HValue, e) when the list scrolls sideways, HValue being the
' horizontal offset in pixels.
Imports System.Reflection

Namespace HScrolledListBox

    Public Class HScrolledListBox
        Inherits ListBox

        Public Shadows Event Scroll(sender As Object, HValue As Integer, e As ScrollEventArgs)

        Private Const WM_HSCROLL As Integer = &H114

        Public Sub New()
            ' Mono draws the list's scroll bar itself, as a child control kept in a private field.
            Dim f = GetType(ListBox).GetField("hscrollbar", BindingFlags.Instance Or BindingFlags.NonPublic)
            Dim bar = If(f Is Nothing, Nothing, TryCast(f.GetValue(Me), ScrollBar))
            If bar IsNot Nothing Then
                AddHandler bar.ValueChanged, Sub(s, e) RaiseEvent Scroll(Me, bar.Value, New ScrollEventArgs(ScrollEventType.ThumbPosition, bar.Value, ScrollOrientation.HorizontalScroll))
            End If
        End Sub

        ' On Windows the list scrolls itself and tells through WM_HSCROLL.
        Protected Overrides Sub WndProc(ByRef m As Message)
            MyBase.WndProc(m)
            If m.Msg = WM_HSCROLL Then
                Dim v = CInt((m.WParam.ToInt64() >> 16) And &HFFFF)
                RaiseEvent Scroll(Me, v, New ScrollEventArgs(CType(m.WParam.ToInt64() And &HFFFF, ScrollEventType), v, ScrollOrientation.HorizontalScroll))
            End If
        End Sub
    End Class

End Namespace
