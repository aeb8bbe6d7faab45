' Stand-in for the ButtonExtended library's command-link button, which no package registry serves:
' a Button that shows its Text as a title and, under it, its SupplementalExplaination note. Windows
' draws the native command link through user32, which Mono lacks, so this draws both itself.
Public Class CommandLink
    Inherits Button

    Public Property SupplementalExplaination As String

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        ControlPaint.DrawButton(e.Graphics, ClientRectangle, ButtonState.Normal)
        Using title As New Font(Font.FontFamily, Font.Size + 2)
            TextRenderer.DrawText(e.Graphics, Text, title, New Point(8, 4), ForeColor)
            TextRenderer.DrawText(e.Graphics, SupplementalExplaination, Font, New Rectangle(8, 4 + title.Height, Width - 16, Height - 4 - title.Height), ForeColor, TextFormatFlags.WordBreak)
        End Using
    End Sub
End Class
