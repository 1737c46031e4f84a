' Paints a group box frame in a settable color and line width, with the caption drawn over its top
' edge. The two properties only store values, and OnPaint reads them on each paint, using the
' measured caption height to place the frame and its width to size the caption patch.
Imports System.Windows.Forms.Design
Imports System.Windows.Forms
Public Class myGroupBox
    Inherits GroupBox
    Private borderCol As Color = Color.Black
    Private borderThick As Integer = 1

    Public Sub New()
    End Sub

    Public Property BorderColor() As Color
        Get
            Return borderCol
        End Get
        Set(ByVal value As Color)
            borderCol = value
        End Set
    End Property
    Public Property BorderThickness() As Integer
        Get
            Return borderThick
        End Get
        Set(ByVal value As Integer)
            borderThick = value
        End Set
    End Property
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim s As Size = TextRenderer.MeasureText(Text, Font)

        Dim rect As Rectangle = ClientRectangle
        ' Moves the top edge down half the caption height so it runs through the text's middle: a
        ' 16-pixel-high caption moves it to Y = 8 and shrinks the height by 8.
        rect.Y = CInt(rect.Y + s.Height / 2)
        rect.Height = CInt(rect.Height - s.Height / 2)
        ControlPaint.DrawBorder(e.Graphics, rect, BorderColor, ButtonBorderStyle.Solid)
        ' All four sides get the same color and BorderThickness width, solid.
        ControlPaint.DrawBorder(e.Graphics, rect, BorderColor, BorderThickness, ButtonBorderStyle.Solid, BorderColor, BorderThickness, ButtonBorderStyle.Solid, BorderColor, BorderThickness, ButtonBorderStyle.Solid, BorderColor, BorderThickness, ButtonBorderStyle.Solid)

        ' Clear the border behind the caption and draw the text
        Dim rectText As Rectangle = ClientRectangle
        rectText.X += 12
        rectText.Width = s.Width
        rectText.Height = s.Height
        ' This fill hides the frame line behind the caption, which starts 12 pixels from the left.
        e.Graphics.FillRectangle(Brushes.LightSlateGray, rectText)
        Using textBrush As New SolidBrush(ForeColor)
            e.Graphics.DrawString(Text, Font, textBrush, rectText)
        End Using
    End Sub

End Class
