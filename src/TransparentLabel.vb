''' <summary>
''' Control that shows its Text without painting a background, so whatever lies behind it stays
''' visible; the extended style 32 is added in CreateParams for this. Changing Text invalidates the
''' control, and each paint draws the text in ForeColor one pixel left of the origin.
''' </summary>
Public Class TransparentLabel
    Inherits Control

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        MyBase.OnTextChanged(e)
        Invalidate()
    End Sub
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        ' Draw text
        Dim b As New SolidBrush(ForeColor)
        e.Graphics.DrawString(Text, Font, b, New PointF(-1, 0))
        b.Dispose()
    End Sub
    Protected Overrides Sub OnPaintBackground(pevent As PaintEventArgs)
        ' Do not paint background
    End Sub
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or 32
            ' WS_EX_TRANSPARENT
            Return cp
        End Get
    End Property
End Class
