' A GroupBox that paints its border and its title itself, both in BorderColor.
' Shared: 006_FDU500 compiles this file too (linked), each in its own root namespace.
Public Class myGroupbox
    Inherits GroupBox

    Private _BorderColor As Color = SystemColors.ControlDark

    Public Property BorderColor As Color
        Get
            Return _BorderColor
        End Get
        Set(value As Color)
            _BorderColor = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim tSize As Size = TextRenderer.MeasureText(Text, Font)
        Dim top As Integer = tSize.Height \ 2
        e.Graphics.Clear(BackColor)
        Using p As New Pen(_BorderColor)
            e.Graphics.DrawRectangle(p, 0, top, Width - 1, Height - top - 1)
        End Using
        If Text <> "" Then
            Dim r As New Rectangle(6, 0, tSize.Width, tSize.Height)
            Using b As New SolidBrush(BackColor)
                e.Graphics.FillRectangle(b, r)
            End Using
            TextRenderer.DrawText(e.Graphics, Text, Font, r, _BorderColor)
        End If
    End Sub
End Class
