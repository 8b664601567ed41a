''' <summary>
''' Draws a solid single-color border whose top edge runs through the caption's vertical middle,
''' then paints over that stretch with the back color and draws the caption on top.
''' </summary>
Public Class myGroupBox
    Inherits GroupBox

    Private _borderColor As Color = Color.Black

    Public Property BorderColor() As Color
        Get
            Return _borderColor
        End Get
        Set(ByVal value As Color)
            _borderColor = value
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim tSize As Size = TextRenderer.MeasureText(Me.Text, Me.Font)

        Dim borderRect As Rectangle = Me.ClientRectangle
        ' Shifts the top edge down by half the text height, so a 15-pixel caption adds 7.5, which
        ' CInt rounds to 8.
        borderRect.Y = CInt(borderRect.Y + (tSize.Height / 2))
        borderRect.Height = CInt(borderRect.Height - (tSize.Height / 2))
        ControlPaint.DrawBorder(e.Graphics, borderRect, _borderColor, ButtonBorderStyle.Solid)

        Dim textRect As Rectangle = Me.ClientRectangle
        textRect.X = textRect.X + 1
        textRect.Width = tSize.Width
        textRect.Height = tSize.Height
        ' Filling with the back color hides the border line behind the caption text.
        Using BackBrush As New SolidBrush(Me.BackColor), ForeBrush As New SolidBrush(Me.ForeColor)
            e.Graphics.FillRectangle(BackBrush, textRect)
            e.Graphics.DrawString(Me.Text, Me.Font, ForeBrush, textRect)
        End Using
    End Sub
End Class
