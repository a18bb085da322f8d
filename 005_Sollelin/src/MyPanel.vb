''' <summary>
''' Double-buffered panel that fills its client area with BackColor and draws a one-pixel light gray
''' border, repainting whenever it is resized.
''' </summary>
Public Class MyPanel
    Inherits Panel
    Public Sub New()
        SetStyle(ControlStyles.UserPaint Or ControlStyles.ResizeRedraw Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
    End Sub
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Using g As New SolidBrush(Me.BackColor)
            e.Graphics.FillRectangle(g, ClientRectangle)
        End Using
        e.Graphics.DrawRectangle(Pens.LightGray, 0, 0, ClientSize.Width - 1, ClientSize.Height - 1)
    End Sub
End Class
